<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Company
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Company))
        Me.Lbl_IsVisible = New System.Windows.Forms.Label
        Me.ddl_IsVisible = New CustomComboBox
        Me.Lbl_User = New System.Windows.Forms.Label
        Me.ddl_UserId = New CustomComboBox
        Me.txt_PanNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label14 = New System.Windows.Forms.Label
        Me.txt_TinNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label11 = New System.Windows.Forms.Label
        Me.txt_Pin = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_City = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_State = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Country = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_web = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Email = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Phone = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Address2 = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Address1 = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_CompName = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_CompCode = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.lbl_Header = New System.Windows.Forms.Label
        Me.btn_Exit = New System.Windows.Forms.Button
        Me.btn_Save = New System.Windows.Forms.Button
        Me.Tab_Company = New System.Windows.Forms.TabControl
        Me.tp_CompDtl = New System.Windows.Forms.TabPage
        Me.btn_Clear = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txt_EmplrAddrs = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_EmplrDesig = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_EmplrNm = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.LinkLbl_Logo = New System.Windows.Forms.LinkLabel
        Me.pic_CompLogo = New System.Windows.Forms.PictureBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.tp_comp_rules = New System.Windows.Forms.TabPage
        Me.dgv_CompRules = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.pnlPfConfig = New System.Windows.Forms.Panel
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.dtp_PfStartDate = New System.Windows.Forms.DateTimePicker
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txt_PfOffice = New CustomTextBox.CustomTextBox(Me.components)
        Me.ddl_PF = New CustomComboBox
        Me.txt_PfNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.pnlEsicConfig = New System.Windows.Forms.Panel
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.dtp_EsiStartDate = New System.Windows.Forms.DateTimePicker
        Me.Label23 = New System.Windows.Forms.Label
        Me.txt_EsiOffice = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label24 = New System.Windows.Forms.Label
        Me.txt_EsiNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.ddl_ESI = New CustomComboBox
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        Me.Tab_Company.SuspendLayout()
        Me.tp_CompDtl.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pic_CompLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_comp_rules.SuspendLayout()
        CType(Me.dgv_CompRules, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPfConfig.SuspendLayout()
        Me.pnlEsicConfig.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lbl_IsVisible
        '
        Me.Lbl_IsVisible.AutoSize = True
        Me.Lbl_IsVisible.Location = New System.Drawing.Point(435, 20)
        Me.Lbl_IsVisible.Name = "Lbl_IsVisible"
        Me.Lbl_IsVisible.Size = New System.Drawing.Size(40, 14)
        Me.Lbl_IsVisible.TabIndex = 23
        Me.Lbl_IsVisible.Text = "Visible"
        Me.Lbl_IsVisible.Visible = False
        '
        'ddl_IsVisible
        '
        Me.ddl_IsVisible.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_IsVisible.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_IsVisible.BindedControl = CType(resources.GetObject("ddl_IsVisible.BindedControl"), CustomCombobox.ControlloAssociato)
        Me.ddl_IsVisible.BorderStyle = CustomCombobox.TipiBordi.Solido
        Me.ddl_IsVisible.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_IsVisible.ColumnNum = 1
        Me.ddl_IsVisible.ColumnWidth = "121"
        Me.ddl_IsVisible.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_IsVisible.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_IsVisible.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_IsVisible.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_IsVisible.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_IsVisible.DisplayMember = "Text"
        Me.ddl_IsVisible.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_IsVisible.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_IsVisible.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_IsVisible.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_IsVisible.DropDownStyle = CustomCombobox.CustomDropDownStyle.Standard
        Me.ddl_IsVisible.DropDownWidth = 141
        Me.ddl_IsVisible.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_IsVisible.GridLineHorizontal = False
        Me.ddl_IsVisible.GridLineVertical = False
        Me.ddl_IsVisible.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_IsVisible.HighlightBorderOnMouseEvents = True
        Me.ddl_IsVisible.LoadingType = CustomCombobox.CaricamentoCombo.Manuale
        Me.ddl_IsVisible.Location = New System.Drawing.Point(481, 11)
        Me.ddl_IsVisible.ManagingFastMouseMoving = True
        Me.ddl_IsVisible.ManagingFastMouseMovingInterval = 30
        Me.ddl_IsVisible.MaxLength = 100
        Me.ddl_IsVisible.Name = "ddl_IsVisible"
        Me.ddl_IsVisible.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_IsVisible.SelectedItem = Nothing
        Me.ddl_IsVisible.SelectedValue = Nothing
        Me.ddl_IsVisible.Size = New System.Drawing.Size(37, 23)
        Me.ddl_IsVisible.TabIndex = 13
        Me.ddl_IsVisible.Visible = False
        '
        'Lbl_User
        '
        Me.Lbl_User.AutoSize = True
        Me.Lbl_User.Location = New System.Drawing.Point(524, 15)
        Me.Lbl_User.Name = "Lbl_User"
        Me.Lbl_User.Size = New System.Drawing.Size(31, 14)
        Me.Lbl_User.TabIndex = 21
        Me.Lbl_User.Text = "User"
        Me.Lbl_User.Visible = False
        '
        'ddl_UserId
        '
        Me.ddl_UserId.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.ddl_UserId.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ddl_UserId.BindedControl = CType(resources.GetObject("ddl_UserId.BindedControl"), CustomCombobox.ControlloAssociato)
        Me.ddl_UserId.BorderStyle = CustomCombobox.TipiBordi.Solido
        Me.ddl_UserId.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_UserId.ColumnNum = 1
        Me.ddl_UserId.ColumnWidth = "121"
        Me.ddl_UserId.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_UserId.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_UserId.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_UserId.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_UserId.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_UserId.DisplayMember = "Text"
        Me.ddl_UserId.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_UserId.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_UserId.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_UserId.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_UserId.DropDownStyle = CustomCombobox.CustomDropDownStyle.Standard
        Me.ddl_UserId.DropDownWidth = 141
        Me.ddl_UserId.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_UserId.GridLineHorizontal = False
        Me.ddl_UserId.GridLineVertical = False
        Me.ddl_UserId.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_UserId.HighlightBorderOnMouseEvents = True
        Me.ddl_UserId.LoadingType = CustomCombobox.CaricamentoCombo.Manuale
        Me.ddl_UserId.Location = New System.Drawing.Point(556, 11)
        Me.ddl_UserId.ManagingFastMouseMoving = True
        Me.ddl_UserId.ManagingFastMouseMovingInterval = 30
        Me.ddl_UserId.MaxLength = 100
        Me.ddl_UserId.Name = "ddl_UserId"
        Me.ddl_UserId.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_UserId.SelectedItem = Nothing
        Me.ddl_UserId.SelectedValue = Nothing
        Me.ddl_UserId.Size = New System.Drawing.Size(33, 23)
        Me.ddl_UserId.TabIndex = 14
        Me.ddl_UserId.Visible = False
        '
        'txt_PanNo
        '
        Me.txt_PanNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoSettings
        Me.txt_PanNo.CustomInputTypeString = Nothing
        Me.txt_PanNo.DisabledBackColor = System.Drawing.Color.White
        Me.txt_PanNo.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_PanNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_PanNo.ForeColor = System.Drawing.Color.Black
        Me.txt_PanNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphaneumeric
        Me.txt_PanNo.IsValidated = False
        Me.txt_PanNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_PanNo.Location = New System.Drawing.Point(455, 126)
        Me.txt_PanNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_PanNo.MandatoryField = False
        Me.txt_PanNo.MaxLength = 50
        Me.txt_PanNo.Name = "txt_PanNo"
        Me.txt_PanNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P0
        Me.txt_PanNo.RegularExpression = Nothing
        Me.txt_PanNo.RegularExpressionErrorMessage = Nothing
        Me.txt_PanNo.ShowMessage = True
        Me.txt_PanNo.Size = New System.Drawing.Size(284, 22)
        Me.txt_PanNo.TabIndex = 11
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(402, 126)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 14)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "PAN No"
        '
        'txt_TinNo
        '
        Me.txt_TinNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoSettings
        Me.txt_TinNo.CustomInputTypeString = Nothing
        Me.txt_TinNo.DisabledBackColor = System.Drawing.Color.White
        Me.txt_TinNo.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_TinNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_TinNo.ForeColor = System.Drawing.Color.Black
        Me.txt_TinNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphaneumeric
        Me.txt_TinNo.IsValidated = False
        Me.txt_TinNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_TinNo.Location = New System.Drawing.Point(455, 154)
        Me.txt_TinNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_TinNo.MandatoryField = False
        Me.txt_TinNo.MaxLength = 50
        Me.txt_TinNo.Name = "txt_TinNo"
        Me.txt_TinNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P0
        Me.txt_TinNo.RegularExpression = Nothing
        Me.txt_TinNo.RegularExpressionErrorMessage = Nothing
        Me.txt_TinNo.ShowMessage = True
        Me.txt_TinNo.Size = New System.Drawing.Size(284, 22)
        Me.txt_TinNo.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(400, 154)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 14)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "TIN No."
        '
        'txt_Pin
        '
        Me.txt_Pin.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoSettings
        Me.txt_Pin.CustomInputTypeString = Nothing
        Me.txt_Pin.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Pin.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Pin.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Pin.ForeColor = System.Drawing.Color.Black
        Me.txt_Pin.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Number
        Me.txt_Pin.IsValidated = False
        Me.txt_Pin.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Pin.Location = New System.Drawing.Point(108, 287)
        Me.txt_Pin.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Pin.MandatoryField = False
        Me.txt_Pin.MaxLength = 6
        Me.txt_Pin.Name = "txt_Pin"
        Me.txt_Pin.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P0
        Me.txt_Pin.RegularExpression = Nothing
        Me.txt_Pin.RegularExpressionErrorMessage = Nothing
        Me.txt_Pin.ShowMessage = True
        Me.txt_Pin.Size = New System.Drawing.Size(284, 22)
        Me.txt_Pin.TabIndex = 10
        '
        'txt_City
        '
        Me.txt_City.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoSettings
        Me.txt_City.CustomInputTypeString = Nothing
        Me.txt_City.DisabledBackColor = System.Drawing.Color.White
        Me.txt_City.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_City.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_City.ForeColor = System.Drawing.Color.Black
        Me.txt_City.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphaneumeric
        Me.txt_City.IsValidated = False
        Me.txt_City.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_City.Location = New System.Drawing.Point(107, 260)
        Me.txt_City.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_City.MandatoryField = False
        Me.txt_City.MaxLength = 50
        Me.txt_City.Name = "txt_City"
        Me.txt_City.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P0
        Me.txt_City.RegularExpression = Nothing
        Me.txt_City.RegularExpressionErrorMessage = Nothing
        Me.txt_City.ShowMessage = True
        Me.txt_City.Size = New System.Drawing.Size(285, 22)
        Me.txt_City.TabIndex = 9
        '
        'txt_State
        '
        Me.txt_State.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoSettings
        Me.txt_State.CustomInputTypeString = Nothing
        Me.txt_State.DisabledBackColor = System.Drawing.Color.White
        Me.txt_State.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_State.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_State.ForeColor = System.Drawing.Color.Black
        Me.txt_State.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphaneumeric
        Me.txt_State.IsValidated = False
        Me.txt_State.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_State.Location = New System.Drawing.Point(108, 233)
        Me.txt_State.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_State.MandatoryField = False
        Me.txt_State.MaxLength = 50
        Me.txt_State.Name = "txt_State"
        Me.txt_State.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P0
        Me.txt_State.RegularExpression = Nothing
        Me.txt_State.RegularExpressionErrorMessage = Nothing
        Me.txt_State.ShowMessage = True
        Me.txt_State.Size = New System.Drawing.Size(284, 22)
        Me.txt_State.TabIndex = 8
        '
        'txt_Country
        '
        Me.txt_Country.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoSettings
        Me.txt_Country.CustomInputTypeString = Nothing
        Me.txt_Country.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Country.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Country.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Country.ForeColor = System.Drawing.Color.Black
        Me.txt_Country.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphaneumeric
        Me.txt_Country.IsValidated = False
        Me.txt_Country.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Country.Location = New System.Drawing.Point(108, 206)
        Me.txt_Country.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Country.MandatoryField = False
        Me.txt_Country.MaxLength = 100
        Me.txt_Country.Name = "txt_Country"
        Me.txt_Country.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P0
        Me.txt_Country.RegularExpression = Nothing
        Me.txt_Country.RegularExpressionErrorMessage = Nothing
        Me.txt_Country.ShowMessage = True
        Me.txt_Country.Size = New System.Drawing.Size(284, 22)
        Me.txt_Country.TabIndex = 7
        '
        'txt_web
        '
        Me.txt_web.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoSettings
        Me.txt_web.CustomInputTypeString = Nothing
        Me.txt_web.DisabledBackColor = System.Drawing.Color.White
        Me.txt_web.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_web.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_web.ForeColor = System.Drawing.Color.Black
        Me.txt_web.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphaneumeric
        Me.txt_web.IsValidated = False
        Me.txt_web.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_web.Location = New System.Drawing.Point(108, 179)
        Me.txt_web.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_web.MandatoryField = False
        Me.txt_web.MaxLength = 100
        Me.txt_web.Name = "txt_web"
        Me.txt_web.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P0
        Me.txt_web.RegularExpression = Nothing
        Me.txt_web.RegularExpressionErrorMessage = Nothing
        Me.txt_web.ShowMessage = True
        Me.txt_web.Size = New System.Drawing.Size(284, 22)
        Me.txt_web.TabIndex = 6
        '
        'txt_Email
        '
        Me.txt_Email.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoSettings
        Me.txt_Email.CustomInputTypeString = Nothing
        Me.txt_Email.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Email.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Email.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Email.ForeColor = System.Drawing.Color.Black
        Me.txt_Email.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphaneumeric
        Me.txt_Email.IsValidated = False
        Me.txt_Email.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Email.Location = New System.Drawing.Point(107, 152)
        Me.txt_Email.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Email.MandatoryField = False
        Me.txt_Email.MaxLength = 100
        Me.txt_Email.Name = "txt_Email"
        Me.txt_Email.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P0
        Me.txt_Email.RegularExpression = Nothing
        Me.txt_Email.RegularExpressionErrorMessage = Nothing
        Me.txt_Email.ShowMessage = True
        Me.txt_Email.Size = New System.Drawing.Size(285, 22)
        Me.txt_Email.TabIndex = 5
        '
        'txt_Phone
        '
        Me.txt_Phone.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoSettings
        Me.txt_Phone.CustomInputTypeString = Nothing
        Me.txt_Phone.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Phone.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Phone.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Phone.ForeColor = System.Drawing.Color.Black
        Me.txt_Phone.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.PhoneNumber
        Me.txt_Phone.IsValidated = False
        Me.txt_Phone.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Phone.Location = New System.Drawing.Point(108, 125)
        Me.txt_Phone.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Phone.MandatoryField = False
        Me.txt_Phone.MaxLength = 50
        Me.txt_Phone.Name = "txt_Phone"
        Me.txt_Phone.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P0
        Me.txt_Phone.RegularExpression = Nothing
        Me.txt_Phone.RegularExpressionErrorMessage = Nothing
        Me.txt_Phone.ShowMessage = True
        Me.txt_Phone.Size = New System.Drawing.Size(284, 22)
        Me.txt_Phone.TabIndex = 4
        '
        'txt_Address2
        '
        Me.txt_Address2.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoSettings
        Me.txt_Address2.CustomInputTypeString = Nothing
        Me.txt_Address2.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Address2.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Address2.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Address2.ForeColor = System.Drawing.Color.Black
        Me.txt_Address2.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphaneumeric
        Me.txt_Address2.IsValidated = False
        Me.txt_Address2.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Address2.Location = New System.Drawing.Point(108, 98)
        Me.txt_Address2.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Address2.MandatoryField = False
        Me.txt_Address2.MaxLength = 100
        Me.txt_Address2.Name = "txt_Address2"
        Me.txt_Address2.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P0
        Me.txt_Address2.RegularExpression = Nothing
        Me.txt_Address2.RegularExpressionErrorMessage = Nothing
        Me.txt_Address2.ShowMessage = True
        Me.txt_Address2.Size = New System.Drawing.Size(526, 22)
        Me.txt_Address2.TabIndex = 3
        '
        'txt_Address1
        '
        Me.txt_Address1.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoSettings
        Me.txt_Address1.CustomInputTypeString = Nothing
        Me.txt_Address1.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Address1.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Address1.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Address1.ForeColor = System.Drawing.Color.Black
        Me.txt_Address1.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphaneumeric
        Me.txt_Address1.IsValidated = False
        Me.txt_Address1.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Address1.Location = New System.Drawing.Point(108, 73)
        Me.txt_Address1.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Address1.MandatoryField = False
        Me.txt_Address1.MaxLength = 100
        Me.txt_Address1.Name = "txt_Address1"
        Me.txt_Address1.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P0
        Me.txt_Address1.RegularExpression = Nothing
        Me.txt_Address1.RegularExpressionErrorMessage = Nothing
        Me.txt_Address1.ShowMessage = True
        Me.txt_Address1.Size = New System.Drawing.Size(526, 22)
        Me.txt_Address1.TabIndex = 2
        '
        'txt_CompName
        '
        Me.txt_CompName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoSettings
        Me.txt_CompName.CustomInputTypeString = Nothing
        Me.txt_CompName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_CompName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_CompName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_CompName.ForeColor = System.Drawing.Color.Black
        Me.txt_CompName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphaneumeric
        Me.txt_CompName.IsValidated = False
        Me.txt_CompName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_CompName.Location = New System.Drawing.Point(108, 48)
        Me.txt_CompName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_CompName.MandatoryField = False
        Me.txt_CompName.MaxLength = 100
        Me.txt_CompName.Name = "txt_CompName"
        Me.txt_CompName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P0
        Me.txt_CompName.RegularExpression = Nothing
        Me.txt_CompName.RegularExpressionErrorMessage = Nothing
        Me.txt_CompName.ShowMessage = True
        Me.txt_CompName.Size = New System.Drawing.Size(526, 22)
        Me.txt_CompName.TabIndex = 1
        '
        'txt_CompCode
        '
        Me.txt_CompCode.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoSettings
        Me.txt_CompCode.CustomInputTypeString = Nothing
        Me.txt_CompCode.DisabledBackColor = System.Drawing.Color.White
        Me.txt_CompCode.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_CompCode.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_CompCode.ForeColor = System.Drawing.Color.Black
        Me.txt_CompCode.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphaneumeric
        Me.txt_CompCode.IsValidated = False
        Me.txt_CompCode.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_CompCode.Location = New System.Drawing.Point(108, 19)
        Me.txt_CompCode.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_CompCode.MandatoryField = False
        Me.txt_CompCode.MaxLength = 15
        Me.txt_CompCode.Name = "txt_CompCode"
        Me.txt_CompCode.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P0
        Me.txt_CompCode.RegularExpression = Nothing
        Me.txt_CompCode.RegularExpressionErrorMessage = Nothing
        Me.txt_CompCode.ShowMessage = True
        Me.txt_CompCode.Size = New System.Drawing.Size(140, 22)
        Me.txt_CompCode.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(1, 181)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 14)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Website"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(1, 154)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 14)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "E-Mail"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(1, 126)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 14)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Phone"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(1, 292)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 14)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Pin Code"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(1, 265)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 14)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "City"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(1, 237)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 14)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "State"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(1, 209)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 14)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Country"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(1, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Address"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Company Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company Code"
        '
        'ep
        '
        Me.ep.ContainerControl = Me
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
        Me.pnl_Header.Size = New System.Drawing.Size(758, 34)
        Me.pnl_Header.TabIndex = 3
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(128, 19)
        Me.lbl_Header.TabIndex = 51
        Me.lbl_Header.Text = "Company Details"
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = Global.talleNex.My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(675, 1)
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
        Me.btn_Save.Image = Global.talleNex.My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(593, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'Tab_Company
        '
        Me.Tab_Company.Controls.Add(Me.tp_CompDtl)
        Me.Tab_Company.Controls.Add(Me.tp_comp_rules)
        Me.Tab_Company.Location = New System.Drawing.Point(4, 39)
        Me.Tab_Company.Name = "Tab_Company"
        Me.Tab_Company.SelectedIndex = 0
        Me.Tab_Company.Size = New System.Drawing.Size(751, 340)
        Me.Tab_Company.TabIndex = 0
        '
        'tp_CompDtl
        '
        Me.tp_CompDtl.BackColor = System.Drawing.SystemColors.Control
        Me.tp_CompDtl.Controls.Add(Me.btn_Clear)
        Me.tp_CompDtl.Controls.Add(Me.GroupBox1)
        Me.tp_CompDtl.Controls.Add(Me.LinkLbl_Logo)
        Me.tp_CompDtl.Controls.Add(Me.pic_CompLogo)
        Me.tp_CompDtl.Controls.Add(Me.Label16)
        Me.tp_CompDtl.Controls.Add(Me.Label15)
        Me.tp_CompDtl.Controls.Add(Me.Label10)
        Me.tp_CompDtl.Controls.Add(Me.Label9)
        Me.tp_CompDtl.Controls.Add(Me.Label70)
        Me.tp_CompDtl.Controls.Add(Me.Lbl_User)
        Me.tp_CompDtl.Controls.Add(Me.Lbl_IsVisible)
        Me.tp_CompDtl.Controls.Add(Me.ddl_UserId)
        Me.tp_CompDtl.Controls.Add(Me.ddl_IsVisible)
        Me.tp_CompDtl.Controls.Add(Me.txt_CompCode)
        Me.tp_CompDtl.Controls.Add(Me.Label1)
        Me.tp_CompDtl.Controls.Add(Me.txt_CompName)
        Me.tp_CompDtl.Controls.Add(Me.Label14)
        Me.tp_CompDtl.Controls.Add(Me.txt_PanNo)
        Me.tp_CompDtl.Controls.Add(Me.Label2)
        Me.tp_CompDtl.Controls.Add(Me.txt_Address1)
        Me.tp_CompDtl.Controls.Add(Me.txt_TinNo)
        Me.tp_CompDtl.Controls.Add(Me.Label3)
        Me.tp_CompDtl.Controls.Add(Me.Label11)
        Me.tp_CompDtl.Controls.Add(Me.txt_Address2)
        Me.tp_CompDtl.Controls.Add(Me.txt_Pin)
        Me.tp_CompDtl.Controls.Add(Me.txt_Phone)
        Me.tp_CompDtl.Controls.Add(Me.Label7)
        Me.tp_CompDtl.Controls.Add(Me.txt_City)
        Me.tp_CompDtl.Controls.Add(Me.Label8)
        Me.tp_CompDtl.Controls.Add(Me.txt_State)
        Me.tp_CompDtl.Controls.Add(Me.Label6)
        Me.tp_CompDtl.Controls.Add(Me.Label12)
        Me.tp_CompDtl.Controls.Add(Me.Label5)
        Me.tp_CompDtl.Controls.Add(Me.txt_Country)
        Me.tp_CompDtl.Controls.Add(Me.txt_Email)
        Me.tp_CompDtl.Controls.Add(Me.Label13)
        Me.tp_CompDtl.Controls.Add(Me.Label4)
        Me.tp_CompDtl.Controls.Add(Me.txt_web)
        Me.tp_CompDtl.Location = New System.Drawing.Point(4, 23)
        Me.tp_CompDtl.Name = "tp_CompDtl"
        Me.tp_CompDtl.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_CompDtl.Size = New System.Drawing.Size(743, 313)
        Me.tp_CompDtl.TabIndex = 0
        Me.tp_CompDtl.Text = "Company Details"
        Me.tp_CompDtl.ToolTipText = "Company Details Info"
        '
        'btn_Clear
        '
        Me.btn_Clear.BackColor = System.Drawing.Color.Transparent
        Me.btn_Clear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Clear.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clear.ForeColor = System.Drawing.Color.White
        Me.btn_Clear.Image = Global.talleNex.My.Resources.Resources.cross_script
        Me.btn_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clear.Location = New System.Drawing.Point(717, 104)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(23, 17)
        Me.btn_Clear.TabIndex = 93
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txt_EmplrAddrs)
        Me.GroupBox1.Controls.Add(Me.txt_EmplrDesig)
        Me.GroupBox1.Controls.Add(Me.txt_EmplrNm)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Location = New System.Drawing.Point(405, 181)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(333, 128)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Employer's Particulars"
        '
        'txt_EmplrAddrs
        '
        Me.txt_EmplrAddrs.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoSettings
        Me.txt_EmplrAddrs.CustomInputTypeString = Nothing
        Me.txt_EmplrAddrs.DisabledBackColor = System.Drawing.Color.White
        Me.txt_EmplrAddrs.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_EmplrAddrs.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_EmplrAddrs.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphaneumeric
        Me.txt_EmplrAddrs.IsValidated = False
        Me.txt_EmplrAddrs.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_EmplrAddrs.Location = New System.Drawing.Point(81, 78)
        Me.txt_EmplrAddrs.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_EmplrAddrs.MandatoryField = False
        Me.txt_EmplrAddrs.MaxLength = 200
        Me.txt_EmplrAddrs.Multiline = True
        Me.txt_EmplrAddrs.Name = "txt_EmplrAddrs"
        Me.txt_EmplrAddrs.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P0
        Me.txt_EmplrAddrs.RegularExpression = Nothing
        Me.txt_EmplrAddrs.RegularExpressionErrorMessage = Nothing
        Me.txt_EmplrAddrs.ShowMessage = True
        Me.txt_EmplrAddrs.Size = New System.Drawing.Size(249, 46)
        Me.txt_EmplrAddrs.TabIndex = 2
        '
        'txt_EmplrDesig
        '
        Me.txt_EmplrDesig.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoSettings
        Me.txt_EmplrDesig.CustomInputTypeString = Nothing
        Me.txt_EmplrDesig.DisabledBackColor = System.Drawing.Color.White
        Me.txt_EmplrDesig.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_EmplrDesig.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_EmplrDesig.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphaneumeric
        Me.txt_EmplrDesig.IsValidated = False
        Me.txt_EmplrDesig.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_EmplrDesig.Location = New System.Drawing.Point(81, 51)
        Me.txt_EmplrDesig.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_EmplrDesig.MandatoryField = False
        Me.txt_EmplrDesig.MaxLength = 25
        Me.txt_EmplrDesig.Name = "txt_EmplrDesig"
        Me.txt_EmplrDesig.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P0
        Me.txt_EmplrDesig.RegularExpression = Nothing
        Me.txt_EmplrDesig.RegularExpressionErrorMessage = Nothing
        Me.txt_EmplrDesig.ShowMessage = True
        Me.txt_EmplrDesig.Size = New System.Drawing.Size(249, 22)
        Me.txt_EmplrDesig.TabIndex = 1
        '
        'txt_EmplrNm
        '
        Me.txt_EmplrNm.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoSettings
        Me.txt_EmplrNm.CustomInputTypeString = Nothing
        Me.txt_EmplrNm.DisabledBackColor = System.Drawing.Color.White
        Me.txt_EmplrNm.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_EmplrNm.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_EmplrNm.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphaneumeric
        Me.txt_EmplrNm.IsValidated = False
        Me.txt_EmplrNm.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_EmplrNm.Location = New System.Drawing.Point(81, 24)
        Me.txt_EmplrNm.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_EmplrNm.MandatoryField = False
        Me.txt_EmplrNm.MaxLength = 50
        Me.txt_EmplrNm.Name = "txt_EmplrNm"
        Me.txt_EmplrNm.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P0
        Me.txt_EmplrNm.RegularExpression = Nothing
        Me.txt_EmplrNm.RegularExpressionErrorMessage = Nothing
        Me.txt_EmplrNm.ShowMessage = True
        Me.txt_EmplrNm.Size = New System.Drawing.Size(249, 22)
        Me.txt_EmplrNm.TabIndex = 0
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(8, 83)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(50, 14)
        Me.Label27.TabIndex = 96
        Me.Label27.Text = "Address"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(8, 55)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(70, 14)
        Me.Label26.TabIndex = 95
        Me.Label26.Text = "Designation"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(8, 27)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(38, 14)
        Me.Label25.TabIndex = 94
        Me.Label25.Text = "Name"
        '
        'LinkLbl_Logo
        '
        Me.LinkLbl_Logo.AutoSize = True
        Me.LinkLbl_Logo.Location = New System.Drawing.Point(637, 105)
        Me.LinkLbl_Logo.Name = "LinkLbl_Logo"
        Me.LinkLbl_Logo.Size = New System.Drawing.Size(79, 14)
        Me.LinkLbl_Logo.TabIndex = 92
        Me.LinkLbl_Logo.TabStop = True
        Me.LinkLbl_Logo.Text = "&Change Logo"
        '
        'pic_CompLogo
        '
        Me.pic_CompLogo.BackColor = System.Drawing.Color.White
        Me.pic_CompLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_CompLogo.Location = New System.Drawing.Point(640, 2)
        Me.pic_CompLogo.Name = "pic_CompLogo"
        Me.pic_CompLogo.Size = New System.Drawing.Size(100, 100)
        Me.pic_CompLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_CompLogo.TabIndex = 91
        Me.pic_CompLogo.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(93, 152)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(15, 14)
        Me.Label16.TabIndex = 90
        Me.Label16.Text = "*"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(93, 124)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(15, 14)
        Me.Label15.TabIndex = 89
        Me.Label15.Text = "*"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(93, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 14)
        Me.Label10.TabIndex = 88
        Me.Label10.Text = "*"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(93, 75)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 14)
        Me.Label9.TabIndex = 87
        Me.Label9.Text = "*"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Red
        Me.Label70.Location = New System.Drawing.Point(93, 50)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(15, 14)
        Me.Label70.TabIndex = 86
        Me.Label70.Text = "*"
        '
        'tp_comp_rules
        '
        Me.tp_comp_rules.Controls.Add(Me.dgv_CompRules)
        Me.tp_comp_rules.Location = New System.Drawing.Point(4, 23)
        Me.tp_comp_rules.Name = "tp_comp_rules"
        Me.tp_comp_rules.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_comp_rules.Size = New System.Drawing.Size(743, 313)
        Me.tp_comp_rules.TabIndex = 1
        Me.tp_comp_rules.Text = "Company Rules"
        Me.tp_comp_rules.ToolTipText = "Company Rules"
        Me.tp_comp_rules.UseVisualStyleBackColor = True
        '
        'dgv_CompRules
        '
        Me.dgv_CompRules.AllowUserToAddRows = False
        Me.dgv_CompRules.AllowUserToDeleteRows = False
        Me.dgv_CompRules.BackgroundColor = System.Drawing.Color.White
        Me.dgv_CompRules.CellBackgroundColor = System.Drawing.Color.RoyalBlue
        Me.dgv_CompRules.CellEditColorAfter = System.Drawing.Color.DarkGray
        Me.dgv_CompRules.CellEditColorBegin = System.Drawing.Color.Chocolate
        Me.dgv_CompRules.CellForeColor = System.Drawing.Color.Black
        Me.dgv_CompRules.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_CompRules.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_CompRules.GridDateFormat = Nothing
        Me.dgv_CompRules.Location = New System.Drawing.Point(3, 3)
        Me.dgv_CompRules.MultiSelect = False
        Me.dgv_CompRules.Name = "dgv_CompRules"
        Me.dgv_CompRules.RowHeadersVisible = False
        Me.dgv_CompRules.Size = New System.Drawing.Size(737, 307)
        Me.dgv_CompRules.TabIndex = 1
        '
        'pnlPfConfig
        '
        Me.pnlPfConfig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPfConfig.Controls.Add(Me.Label17)
        Me.pnlPfConfig.Controls.Add(Me.Label18)
        Me.pnlPfConfig.Controls.Add(Me.dtp_PfStartDate)
        Me.pnlPfConfig.Controls.Add(Me.Label19)
        Me.pnlPfConfig.Controls.Add(Me.Label20)
        Me.pnlPfConfig.Controls.Add(Me.txt_PfOffice)
        Me.pnlPfConfig.Controls.Add(Me.ddl_PF)
        Me.pnlPfConfig.Controls.Add(Me.txt_PfNo)
        Me.pnlPfConfig.Location = New System.Drawing.Point(4, 381)
        Me.pnlPfConfig.Name = "pnlPfConfig"
        Me.pnlPfConfig.Size = New System.Drawing.Size(358, 118)
        Me.pnlPfConfig.TabIndex = 2
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(5, 10)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(78, 14)
        Me.Label17.TabIndex = 91
        Me.Label17.Text = "PF Applicable"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(5, 35)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(39, 14)
        Me.Label18.TabIndex = 92
        Me.Label18.Text = "PF No"
        '
        'dtp_PfStartDate
        '
        Me.dtp_PfStartDate.CustomFormat = "dd/MM/yyyy"
        Me.dtp_PfStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_PfStartDate.Location = New System.Drawing.Point(91, 57)
        Me.dtp_PfStartDate.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_PfStartDate.Name = "dtp_PfStartDate"
        Me.dtp_PfStartDate.Size = New System.Drawing.Size(101, 22)
        Me.dtp_PfStartDate.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(5, 60)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(81, 14)
        Me.Label19.TabIndex = 93
        Me.Label19.Text = "PF Start Date"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(5, 89)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 14)
        Me.Label20.TabIndex = 94
        Me.Label20.Text = "PF Office"
        '
        'txt_PfOffice
        '
        Me.txt_PfOffice.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoSettings
        Me.txt_PfOffice.CustomInputTypeString = Nothing
        Me.txt_PfOffice.DisabledBackColor = System.Drawing.Color.White
        Me.txt_PfOffice.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_PfOffice.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_PfOffice.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphaneumeric
        Me.txt_PfOffice.IsValidated = False
        Me.txt_PfOffice.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_PfOffice.Location = New System.Drawing.Point(91, 85)
        Me.txt_PfOffice.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_PfOffice.MandatoryField = False
        Me.txt_PfOffice.MaxLength = 100
        Me.txt_PfOffice.Name = "txt_PfOffice"
        Me.txt_PfOffice.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P0
        Me.txt_PfOffice.RegularExpression = Nothing
        Me.txt_PfOffice.RegularExpressionErrorMessage = Nothing
        Me.txt_PfOffice.ShowMessage = True
        Me.txt_PfOffice.Size = New System.Drawing.Size(262, 22)
        Me.txt_PfOffice.TabIndex = 3
        '
        'ddl_PF
        '
        Me.ddl_PF.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_PF.ArrowColor = System.Drawing.Color.Black
        Me.ddl_PF.BindedControl = Nothing
        Me.ddl_PF.BorderStyle = CustomCombobox.TipiBordi.Solido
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
        Me.ddl_PF.DropDownStyle = CustomCombobox.CustomDropDownStyle.DropDownList
        Me.ddl_PF.DropDownWidth = 141
        Me.ddl_PF.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_PF.GridLineHorizontal = False
        Me.ddl_PF.GridLineVertical = False
        Me.ddl_PF.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_PF.HighlightBorderOnMouseEvents = True
        Me.ddl_PF.LoadingType = CustomCombobox.CaricamentoCombo.Manuale
        Me.ddl_PF.Location = New System.Drawing.Point(91, 5)
        Me.ddl_PF.ManagingFastMouseMoving = True
        Me.ddl_PF.ManagingFastMouseMovingInterval = 30
        Me.ddl_PF.Name = "ddl_PF"
        Me.ddl_PF.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_PF.SelectedItem = Nothing
        Me.ddl_PF.SelectedValue = Nothing
        Me.ddl_PF.Size = New System.Drawing.Size(70, 23)
        Me.ddl_PF.TabIndex = 0
        '
        'txt_PfNo
        '
        Me.txt_PfNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoSettings
        Me.txt_PfNo.CustomInputTypeString = Nothing
        Me.txt_PfNo.DisabledBackColor = System.Drawing.Color.White
        Me.txt_PfNo.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_PfNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_PfNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphaneumeric
        Me.txt_PfNo.IsValidated = False
        Me.txt_PfNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_PfNo.Location = New System.Drawing.Point(92, 31)
        Me.txt_PfNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_PfNo.MandatoryField = False
        Me.txt_PfNo.MaxLength = 25
        Me.txt_PfNo.Name = "txt_PfNo"
        Me.txt_PfNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P0
        Me.txt_PfNo.RegularExpression = Nothing
        Me.txt_PfNo.RegularExpressionErrorMessage = Nothing
        Me.txt_PfNo.ShowMessage = True
        Me.txt_PfNo.Size = New System.Drawing.Size(199, 22)
        Me.txt_PfNo.TabIndex = 1
        '
        'pnlEsicConfig
        '
        Me.pnlEsicConfig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEsicConfig.Controls.Add(Me.Label21)
        Me.pnlEsicConfig.Controls.Add(Me.Label22)
        Me.pnlEsicConfig.Controls.Add(Me.dtp_EsiStartDate)
        Me.pnlEsicConfig.Controls.Add(Me.Label23)
        Me.pnlEsicConfig.Controls.Add(Me.txt_EsiOffice)
        Me.pnlEsicConfig.Controls.Add(Me.Label24)
        Me.pnlEsicConfig.Controls.Add(Me.txt_EsiNo)
        Me.pnlEsicConfig.Controls.Add(Me.ddl_ESI)
        Me.pnlEsicConfig.Location = New System.Drawing.Point(368, 381)
        Me.pnlEsicConfig.Name = "pnlEsicConfig"
        Me.pnlEsicConfig.Size = New System.Drawing.Size(383, 118)
        Me.pnlEsicConfig.TabIndex = 3
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(7, 8)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(83, 14)
        Me.Label21.TabIndex = 95
        Me.Label21.Text = "ESI Applicable"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(7, 33)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(44, 14)
        Me.Label22.TabIndex = 96
        Me.Label22.Text = "ESI No"
        '
        'dtp_EsiStartDate
        '
        Me.dtp_EsiStartDate.CustomFormat = "dd/MM/yyyy"
        Me.dtp_EsiStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_EsiStartDate.Location = New System.Drawing.Point(95, 58)
        Me.dtp_EsiStartDate.Name = "dtp_EsiStartDate"
        Me.dtp_EsiStartDate.Size = New System.Drawing.Size(105, 22)
        Me.dtp_EsiStartDate.TabIndex = 2
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(7, 57)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(86, 14)
        Me.Label23.TabIndex = 97
        Me.Label23.Text = "ESI Start Date"
        '
        'txt_EsiOffice
        '
        Me.txt_EsiOffice.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoSettings
        Me.txt_EsiOffice.CustomInputTypeString = Nothing
        Me.txt_EsiOffice.DisabledBackColor = System.Drawing.Color.White
        Me.txt_EsiOffice.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_EsiOffice.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_EsiOffice.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphaneumeric
        Me.txt_EsiOffice.IsValidated = False
        Me.txt_EsiOffice.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_EsiOffice.Location = New System.Drawing.Point(95, 82)
        Me.txt_EsiOffice.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_EsiOffice.MandatoryField = False
        Me.txt_EsiOffice.MaxLength = 100
        Me.txt_EsiOffice.Name = "txt_EsiOffice"
        Me.txt_EsiOffice.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P0
        Me.txt_EsiOffice.RegularExpression = Nothing
        Me.txt_EsiOffice.RegularExpressionErrorMessage = Nothing
        Me.txt_EsiOffice.ShowMessage = True
        Me.txt_EsiOffice.Size = New System.Drawing.Size(282, 22)
        Me.txt_EsiOffice.TabIndex = 3
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(7, 84)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(61, 14)
        Me.Label24.TabIndex = 98
        Me.Label24.Text = "ESI Office"
        '
        'txt_EsiNo
        '
        Me.txt_EsiNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NoSettings
        Me.txt_EsiNo.CustomInputTypeString = Nothing
        Me.txt_EsiNo.DisabledBackColor = System.Drawing.Color.White
        Me.txt_EsiNo.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_EsiNo.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_EsiNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.Alphaneumeric
        Me.txt_EsiNo.IsValidated = False
        Me.txt_EsiNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_EsiNo.Location = New System.Drawing.Point(95, 30)
        Me.txt_EsiNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_EsiNo.MandatoryField = False
        Me.txt_EsiNo.MaxLength = 25
        Me.txt_EsiNo.Name = "txt_EsiNo"
        Me.txt_EsiNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P0
        Me.txt_EsiNo.RegularExpression = Nothing
        Me.txt_EsiNo.RegularExpressionErrorMessage = Nothing
        Me.txt_EsiNo.ShowMessage = True
        Me.txt_EsiNo.Size = New System.Drawing.Size(199, 22)
        Me.txt_EsiNo.TabIndex = 1
        '
        'ddl_ESI
        '
        Me.ddl_ESI.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_ESI.ArrowColor = System.Drawing.Color.Black
        Me.ddl_ESI.BindedControl = Nothing
        Me.ddl_ESI.BorderStyle = CustomCombobox.TipiBordi.Solido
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
        Me.ddl_ESI.DropDownStyle = CustomCombobox.CustomDropDownStyle.DropDownList
        Me.ddl_ESI.DropDownWidth = 141
        Me.ddl_ESI.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_ESI.GridLineHorizontal = False
        Me.ddl_ESI.GridLineVertical = False
        Me.ddl_ESI.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_ESI.HighlightBorderOnMouseEvents = True
        Me.ddl_ESI.LoadingType = CustomCombobox.CaricamentoCombo.Manuale
        Me.ddl_ESI.Location = New System.Drawing.Point(95, 4)
        Me.ddl_ESI.ManagingFastMouseMoving = True
        Me.ddl_ESI.ManagingFastMouseMovingInterval = 30
        Me.ddl_ESI.Name = "ddl_ESI"
        Me.ddl_ESI.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_ESI.SelectedItem = Nothing
        Me.ddl_ESI.SelectedValue = Nothing
        Me.ddl_ESI.Size = New System.Drawing.Size(70, 23)
        Me.ddl_ESI.TabIndex = 0
        '
        'frm_Company
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(758, 501)
        Me.Controls.Add(Me.pnlEsicConfig)
        Me.Controls.Add(Me.pnlPfConfig)
        Me.Controls.Add(Me.Tab_Company)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frm_Company"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Company Details"
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.Tab_Company.ResumeLayout(False)
        Me.tp_CompDtl.ResumeLayout(False)
        Me.tp_CompDtl.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pic_CompLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_comp_rules.ResumeLayout(False)
        CType(Me.dgv_CompRules, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPfConfig.ResumeLayout(False)
        Me.pnlPfConfig.PerformLayout()
        Me.pnlEsicConfig.ResumeLayout(False)
        Me.pnlEsicConfig.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents txt_CompCode As CustomTextBox.CustomTextBox
    Friend WithEvents txt_CompName As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Address1 As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Address2 As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Phone As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Email As CustomTextBox.CustomTextBox
    Friend WithEvents txt_web As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Country As CustomTextBox.CustomTextBox
    Friend WithEvents txt_State As CustomTextBox.CustomTextBox
    Friend WithEvents txt_City As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Pin As CustomTextBox.CustomTextBox
    Friend WithEvents txt_PanNo As CustomTextBox.CustomTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txt_TinNo As CustomTextBox.CustomTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Lbl_IsVisible As System.Windows.Forms.Label
    Friend WithEvents ddl_IsVisible As CustomComboBox
    Friend WithEvents Lbl_User As System.Windows.Forms.Label
    Friend WithEvents ddl_UserId As CustomComboBox
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents Tab_Company As System.Windows.Forms.TabControl
    Friend WithEvents tp_CompDtl As System.Windows.Forms.TabPage
    Friend WithEvents tp_comp_rules As System.Windows.Forms.TabPage
    Friend WithEvents dgv_CompRules As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LinkLbl_Logo As System.Windows.Forms.LinkLabel
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents pic_CompLogo As System.Windows.Forms.PictureBox
    Friend WithEvents pnlPfConfig As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents dtp_PfStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txt_PfOffice As CustomTextBox.CustomTextBox
    Friend WithEvents ddl_PF As CustomComboBox
    Friend WithEvents txt_PfNo As CustomTextBox.CustomTextBox
    Friend WithEvents pnlEsicConfig As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents dtp_EsiStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txt_EsiOffice As CustomTextBox.CustomTextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txt_EsiNo As CustomTextBox.CustomTextBox
    Friend WithEvents ddl_ESI As CustomComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txt_EmplrAddrs As CustomTextBox.CustomTextBox
    Friend WithEvents txt_EmplrDesig As CustomTextBox.CustomTextBox
    Friend WithEvents txt_EmplrNm As CustomTextBox.CustomTextBox
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
End Class
