<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegistration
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegistration))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtOrg = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtOrgEmail = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtOrgPhone = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtOrgAdd1 = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtOrgAdd2 = New CustomTextBox.CustomTextBox(Me.components)
        Me.cboOrgCountry = New CustomComboBox()
        Me.cboOrgState = New CustomComboBox()
        Me.cboOrgCity = New CustomComboBox()
        Me.txtOrgPin = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtSerial = New CustomTextBox.CustomTextBox(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtContMobile = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtContEmail = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtContPerson = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnVerify = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbtDeact = New System.Windows.Forms.RadioButton()
        Me.rbtAct = New System.Windows.Forms.RadioButton()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnAct = New System.Windows.Forms.Button()
        Me.txtKey = New System.Windows.Forms.MaskedTextBox()
        Me.gbConMode = New System.Windows.Forms.GroupBox()
        Me.rbtClient = New System.Windows.Forms.RadioButton()
        Me.rbtServer = New System.Windows.Forms.RadioButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.Pnl_ProductKey = New System.Windows.Forms.Panel()
        Me.btnGetTrial = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.gbConMode.SuspendLayout()
        Me.pnl_Header.SuspendLayout()
        Me.Pnl_ProductKey.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(23, 199)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Organisation"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(23, 224)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "E-mail"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(346, 223)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Phone"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(23, 249)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 14)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Address"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(23, 301)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 14)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Country"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(346, 301)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 14)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "State"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(23, 329)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 14)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "City"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(346, 329)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 14)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Pin"
        '
        'txtOrg
        '
        Me.txtOrg.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[NONE]
        Me.txtOrg.CustomInputTypeString = Nothing
        Me.txtOrg.DisabledBackColor = System.Drawing.Color.White
        Me.txtOrg.DisabledForeColor = System.Drawing.Color.Black
        Me.txtOrg.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtOrg.ForeColor = System.Drawing.Color.Black
        Me.txtOrg.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.TEXT_ALL
        Me.txtOrg.IsValidated = False
        Me.txtOrg.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtOrg.Location = New System.Drawing.Point(129, 194)
        Me.txtOrg.MandatoryColor = System.Drawing.Color.Empty
        Me.txtOrg.MandatoryField = False
        Me.txtOrg.Name = "txtOrg"
        Me.txtOrg.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Custom
        Me.txtOrg.RegularExpression = Nothing
        Me.txtOrg.RegularExpressionErrorMessage = Nothing
        Me.txtOrg.ShowMessage = True
        Me.txtOrg.Size = New System.Drawing.Size(469, 22)
        Me.txtOrg.TabIndex = 2
        '
        'txtOrgEmail
        '
        Me.txtOrgEmail.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[NONE]
        Me.txtOrgEmail.CustomInputTypeString = Nothing
        Me.txtOrgEmail.DisabledBackColor = System.Drawing.Color.White
        Me.txtOrgEmail.DisabledForeColor = System.Drawing.Color.Black
        Me.txtOrgEmail.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtOrgEmail.ForeColor = System.Drawing.Color.Black
        Me.txtOrgEmail.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.TEXT_ALL
        Me.txtOrgEmail.IsValidated = False
        Me.txtOrgEmail.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtOrgEmail.Location = New System.Drawing.Point(129, 220)
        Me.txtOrgEmail.MandatoryColor = System.Drawing.Color.Empty
        Me.txtOrgEmail.MandatoryField = False
        Me.txtOrgEmail.Name = "txtOrgEmail"
        Me.txtOrgEmail.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Custom
        Me.txtOrgEmail.RegularExpression = Nothing
        Me.txtOrgEmail.RegularExpressionErrorMessage = Nothing
        Me.txtOrgEmail.ShowMessage = True
        Me.txtOrgEmail.Size = New System.Drawing.Size(196, 22)
        Me.txtOrgEmail.TabIndex = 3
        '
        'txtOrgPhone
        '
        Me.txtOrgPhone.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[NONE]
        Me.txtOrgPhone.CustomInputTypeString = Nothing
        Me.txtOrgPhone.DisabledBackColor = System.Drawing.Color.White
        Me.txtOrgPhone.DisabledForeColor = System.Drawing.Color.Black
        Me.txtOrgPhone.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtOrgPhone.ForeColor = System.Drawing.Color.Black
        Me.txtOrgPhone.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.TEXT_ALL
        Me.txtOrgPhone.IsValidated = False
        Me.txtOrgPhone.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtOrgPhone.Location = New System.Drawing.Point(406, 220)
        Me.txtOrgPhone.MandatoryColor = System.Drawing.Color.Empty
        Me.txtOrgPhone.MandatoryField = False
        Me.txtOrgPhone.Name = "txtOrgPhone"
        Me.txtOrgPhone.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Custom
        Me.txtOrgPhone.RegularExpression = Nothing
        Me.txtOrgPhone.RegularExpressionErrorMessage = Nothing
        Me.txtOrgPhone.ShowMessage = True
        Me.txtOrgPhone.Size = New System.Drawing.Size(192, 22)
        Me.txtOrgPhone.TabIndex = 4
        '
        'txtOrgAdd1
        '
        Me.txtOrgAdd1.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[NONE]
        Me.txtOrgAdd1.CustomInputTypeString = Nothing
        Me.txtOrgAdd1.DisabledBackColor = System.Drawing.Color.White
        Me.txtOrgAdd1.DisabledForeColor = System.Drawing.Color.Black
        Me.txtOrgAdd1.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtOrgAdd1.ForeColor = System.Drawing.Color.Black
        Me.txtOrgAdd1.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.TEXT_ALL
        Me.txtOrgAdd1.IsValidated = False
        Me.txtOrgAdd1.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtOrgAdd1.Location = New System.Drawing.Point(129, 246)
        Me.txtOrgAdd1.MandatoryColor = System.Drawing.Color.Empty
        Me.txtOrgAdd1.MandatoryField = False
        Me.txtOrgAdd1.Name = "txtOrgAdd1"
        Me.txtOrgAdd1.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Custom
        Me.txtOrgAdd1.RegularExpression = Nothing
        Me.txtOrgAdd1.RegularExpressionErrorMessage = Nothing
        Me.txtOrgAdd1.ShowMessage = True
        Me.txtOrgAdd1.Size = New System.Drawing.Size(469, 22)
        Me.txtOrgAdd1.TabIndex = 5
        '
        'txtOrgAdd2
        '
        Me.txtOrgAdd2.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[NONE]
        Me.txtOrgAdd2.CustomInputTypeString = Nothing
        Me.txtOrgAdd2.DisabledBackColor = System.Drawing.Color.White
        Me.txtOrgAdd2.DisabledForeColor = System.Drawing.Color.Black
        Me.txtOrgAdd2.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtOrgAdd2.ForeColor = System.Drawing.Color.Black
        Me.txtOrgAdd2.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.TEXT_ALL
        Me.txtOrgAdd2.IsValidated = False
        Me.txtOrgAdd2.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtOrgAdd2.Location = New System.Drawing.Point(129, 272)
        Me.txtOrgAdd2.MandatoryColor = System.Drawing.Color.Empty
        Me.txtOrgAdd2.MandatoryField = False
        Me.txtOrgAdd2.Name = "txtOrgAdd2"
        Me.txtOrgAdd2.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Custom
        Me.txtOrgAdd2.RegularExpression = Nothing
        Me.txtOrgAdd2.RegularExpressionErrorMessage = Nothing
        Me.txtOrgAdd2.ShowMessage = True
        Me.txtOrgAdd2.Size = New System.Drawing.Size(469, 22)
        Me.txtOrgAdd2.TabIndex = 6
        '
        'cboOrgCountry
        '
        Me.cboOrgCountry.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboOrgCountry.ArrowColor = System.Drawing.Color.Black
        Me.cboOrgCountry.BindedControl = CType(resources.GetObject("cboOrgCountry.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.cboOrgCountry.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.cboOrgCountry.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboOrgCountry.ColumnNum = 1
        Me.cboOrgCountry.ColumnWidth = "121"
        Me.cboOrgCountry.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboOrgCountry.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboOrgCountry.DisabledBackColor = System.Drawing.Color.White
        Me.cboOrgCountry.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboOrgCountry.DisabledForeColor = System.Drawing.Color.Black
        Me.cboOrgCountry.DisplayMember = "Text"
        Me.cboOrgCountry.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboOrgCountry.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cboOrgCountry.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboOrgCountry.DropDownForeColor = System.Drawing.Color.Black
        Me.cboOrgCountry.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.cboOrgCountry.DropDownWidth = 141
        Me.cboOrgCountry.ForeColor = System.Drawing.Color.Black
        Me.cboOrgCountry.GridLineColor = System.Drawing.Color.LightGray
        Me.cboOrgCountry.GridLineHorizontal = False
        Me.cboOrgCountry.GridLineVertical = False
        Me.cboOrgCountry.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cboOrgCountry.HighlightBorderOnMouseEvents = True
        Me.cboOrgCountry.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.cboOrgCountry.Location = New System.Drawing.Point(129, 298)
        Me.cboOrgCountry.ManagingFastMouseMoving = True
        Me.cboOrgCountry.ManagingFastMouseMovingInterval = 30
        Me.cboOrgCountry.Name = "cboOrgCountry"
        Me.cboOrgCountry.NormalBorderColor = System.Drawing.Color.Black
        Me.cboOrgCountry.SelectedItem = Nothing
        Me.cboOrgCountry.SelectedValue = Nothing
        Me.cboOrgCountry.Size = New System.Drawing.Size(196, 23)
        Me.cboOrgCountry.TabIndex = 7
        '
        'cboOrgState
        '
        Me.cboOrgState.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboOrgState.ArrowColor = System.Drawing.Color.Black
        Me.cboOrgState.BindedControl = CType(resources.GetObject("cboOrgState.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.cboOrgState.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.cboOrgState.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboOrgState.ColumnNum = 1
        Me.cboOrgState.ColumnWidth = "121"
        Me.cboOrgState.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboOrgState.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboOrgState.DisabledBackColor = System.Drawing.Color.White
        Me.cboOrgState.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboOrgState.DisabledForeColor = System.Drawing.Color.Black
        Me.cboOrgState.DisplayMember = "Text"
        Me.cboOrgState.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboOrgState.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cboOrgState.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboOrgState.DropDownForeColor = System.Drawing.Color.Black
        Me.cboOrgState.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.cboOrgState.DropDownWidth = 141
        Me.cboOrgState.ForeColor = System.Drawing.Color.Black
        Me.cboOrgState.GridLineColor = System.Drawing.Color.LightGray
        Me.cboOrgState.GridLineHorizontal = False
        Me.cboOrgState.GridLineVertical = False
        Me.cboOrgState.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cboOrgState.HighlightBorderOnMouseEvents = True
        Me.cboOrgState.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.cboOrgState.Location = New System.Drawing.Point(406, 298)
        Me.cboOrgState.ManagingFastMouseMoving = True
        Me.cboOrgState.ManagingFastMouseMovingInterval = 30
        Me.cboOrgState.Name = "cboOrgState"
        Me.cboOrgState.NormalBorderColor = System.Drawing.Color.Black
        Me.cboOrgState.SelectedItem = Nothing
        Me.cboOrgState.SelectedValue = Nothing
        Me.cboOrgState.Size = New System.Drawing.Size(192, 23)
        Me.cboOrgState.TabIndex = 8
        '
        'cboOrgCity
        '
        Me.cboOrgCity.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboOrgCity.ArrowColor = System.Drawing.Color.Black
        Me.cboOrgCity.BindedControl = CType(resources.GetObject("cboOrgCity.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.cboOrgCity.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.cboOrgCity.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboOrgCity.ColumnNum = 1
        Me.cboOrgCity.ColumnWidth = "121"
        Me.cboOrgCity.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboOrgCity.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboOrgCity.DisabledBackColor = System.Drawing.Color.White
        Me.cboOrgCity.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboOrgCity.DisabledForeColor = System.Drawing.Color.Black
        Me.cboOrgCity.DisplayMember = "Text"
        Me.cboOrgCity.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboOrgCity.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cboOrgCity.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboOrgCity.DropDownForeColor = System.Drawing.Color.Black
        Me.cboOrgCity.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Me.cboOrgCity.DropDownWidth = 141
        Me.cboOrgCity.ForeColor = System.Drawing.Color.Black
        Me.cboOrgCity.GridLineColor = System.Drawing.Color.LightGray
        Me.cboOrgCity.GridLineHorizontal = False
        Me.cboOrgCity.GridLineVertical = False
        Me.cboOrgCity.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cboOrgCity.HighlightBorderOnMouseEvents = True
        Me.cboOrgCity.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.cboOrgCity.Location = New System.Drawing.Point(129, 325)
        Me.cboOrgCity.ManagingFastMouseMoving = True
        Me.cboOrgCity.ManagingFastMouseMovingInterval = 30
        Me.cboOrgCity.Name = "cboOrgCity"
        Me.cboOrgCity.NormalBorderColor = System.Drawing.Color.Black
        Me.cboOrgCity.SelectedItem = Nothing
        Me.cboOrgCity.SelectedValue = Nothing
        Me.cboOrgCity.Size = New System.Drawing.Size(196, 23)
        Me.cboOrgCity.TabIndex = 9
        '
        'txtOrgPin
        '
        Me.txtOrgPin.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[NONE]
        Me.txtOrgPin.CustomInputTypeString = Nothing
        Me.txtOrgPin.DisabledBackColor = System.Drawing.Color.White
        Me.txtOrgPin.DisabledForeColor = System.Drawing.Color.Black
        Me.txtOrgPin.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtOrgPin.ForeColor = System.Drawing.Color.Black
        Me.txtOrgPin.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.TEXT_ALL
        Me.txtOrgPin.IsValidated = False
        Me.txtOrgPin.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtOrgPin.Location = New System.Drawing.Point(406, 325)
        Me.txtOrgPin.MandatoryColor = System.Drawing.Color.Empty
        Me.txtOrgPin.MandatoryField = False
        Me.txtOrgPin.Name = "txtOrgPin"
        Me.txtOrgPin.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Custom
        Me.txtOrgPin.RegularExpression = Nothing
        Me.txtOrgPin.RegularExpressionErrorMessage = Nothing
        Me.txtOrgPin.ShowMessage = True
        Me.txtOrgPin.Size = New System.Drawing.Size(192, 22)
        Me.txtOrgPin.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(3, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(191, 29)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "License Details"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(73, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 19)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Product Id"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(23, 171)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 14)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Product Key"
        '
        'txtSerial
        '
        Me.txtSerial.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[NONE]
        Me.txtSerial.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSerial.CustomInputTypeString = Nothing
        Me.txtSerial.DisabledBackColor = System.Drawing.Color.White
        Me.txtSerial.DisabledForeColor = System.Drawing.Color.Black
        Me.txtSerial.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtSerial.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.txtSerial.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.TEXT_ALL
        Me.txtSerial.IsValidated = False
        Me.txtSerial.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtSerial.Location = New System.Drawing.Point(168, 5)
        Me.txtSerial.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSerial.MandatoryField = False
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Custom
        Me.txtSerial.RegularExpression = Nothing
        Me.txtSerial.RegularExpressionErrorMessage = Nothing
        Me.txtSerial.ShowMessage = True
        Me.txtSerial.Size = New System.Drawing.Size(307, 30)
        Me.txtSerial.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.txtContMobile)
        Me.GroupBox1.Controls.Add(Me.txtContEmail)
        Me.GroupBox1.Controls.Add(Me.txtContPerson)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(112, 360)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(486, 113)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Contact Person Details"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(101, 81)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(14, 14)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "*"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Location = New System.Drawing.Point(101, 58)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(14, 14)
        Me.Label21.TabIndex = 32
        Me.Label21.Text = "*"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(101, 33)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(14, 14)
        Me.Label20.TabIndex = 31
        Me.Label20.Text = "*"
        '
        'txtContMobile
        '
        Me.txtContMobile.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[NONE]
        Me.txtContMobile.CustomInputTypeString = Nothing
        Me.txtContMobile.DisabledBackColor = System.Drawing.Color.White
        Me.txtContMobile.DisabledForeColor = System.Drawing.Color.Black
        Me.txtContMobile.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtContMobile.ForeColor = System.Drawing.Color.Black
        Me.txtContMobile.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.TEXT_ALL
        Me.txtContMobile.IsValidated = False
        Me.txtContMobile.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtContMobile.Location = New System.Drawing.Point(117, 77)
        Me.txtContMobile.MandatoryColor = System.Drawing.Color.Empty
        Me.txtContMobile.MandatoryField = False
        Me.txtContMobile.Name = "txtContMobile"
        Me.txtContMobile.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Custom
        Me.txtContMobile.RegularExpression = Nothing
        Me.txtContMobile.RegularExpressionErrorMessage = Nothing
        Me.txtContMobile.ShowMessage = True
        Me.txtContMobile.Size = New System.Drawing.Size(336, 22)
        Me.txtContMobile.TabIndex = 2
        '
        'txtContEmail
        '
        Me.txtContEmail.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[NONE]
        Me.txtContEmail.CustomInputTypeString = Nothing
        Me.txtContEmail.DisabledBackColor = System.Drawing.Color.White
        Me.txtContEmail.DisabledForeColor = System.Drawing.Color.Black
        Me.txtContEmail.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtContEmail.ForeColor = System.Drawing.Color.Black
        Me.txtContEmail.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.TEXT_ALL
        Me.txtContEmail.IsValidated = False
        Me.txtContEmail.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtContEmail.Location = New System.Drawing.Point(117, 52)
        Me.txtContEmail.MandatoryColor = System.Drawing.Color.Empty
        Me.txtContEmail.MandatoryField = False
        Me.txtContEmail.Name = "txtContEmail"
        Me.txtContEmail.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Custom
        Me.txtContEmail.RegularExpression = Nothing
        Me.txtContEmail.RegularExpressionErrorMessage = Nothing
        Me.txtContEmail.ShowMessage = True
        Me.txtContEmail.Size = New System.Drawing.Size(336, 22)
        Me.txtContEmail.TabIndex = 1
        '
        'txtContPerson
        '
        Me.txtContPerson.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.[NONE]
        Me.txtContPerson.CustomInputTypeString = Nothing
        Me.txtContPerson.DisabledBackColor = System.Drawing.Color.White
        Me.txtContPerson.DisabledForeColor = System.Drawing.Color.Black
        Me.txtContPerson.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtContPerson.ForeColor = System.Drawing.Color.Black
        Me.txtContPerson.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.TEXT_ALL
        Me.txtContPerson.IsValidated = False
        Me.txtContPerson.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtContPerson.Location = New System.Drawing.Point(117, 27)
        Me.txtContPerson.MandatoryColor = System.Drawing.Color.Empty
        Me.txtContPerson.MandatoryField = False
        Me.txtContPerson.Name = "txtContPerson"
        Me.txtContPerson.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.Custom
        Me.txtContPerson.RegularExpression = Nothing
        Me.txtContPerson.RegularExpressionErrorMessage = Nothing
        Me.txtContPerson.ShowMessage = True
        Me.txtContPerson.Size = New System.Drawing.Size(336, 22)
        Me.txtContPerson.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(60, 80)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 14)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Mobile"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(60, 55)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(37, 14)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "E-Mail"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(60, 30)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 14)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Name"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(111, 199)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(14, 14)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "*"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(111, 172)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(14, 14)
        Me.Label18.TabIndex = 29
        Me.Label18.Text = "*"
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'btnVerify
        '
        Me.btnVerify.BackColor = System.Drawing.Color.Black
        Me.btnVerify.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnVerify.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnVerify.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerify.ForeColor = System.Drawing.Color.White
        Me.btnVerify.Image = Global.talleNex.My.Resources.Resources.verify1
        Me.btnVerify.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVerify.Location = New System.Drawing.Point(331, 166)
        Me.btnVerify.Name = "btnVerify"
        Me.btnVerify.Size = New System.Drawing.Size(78, 25)
        Me.btnVerify.TabIndex = 1
        Me.btnVerify.Text = "&Verify"
        Me.btnVerify.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVerify.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbtDeact)
        Me.GroupBox2.Controls.Add(Me.rbtAct)
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(26, 106)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(299, 44)
        Me.GroupBox2.TabIndex = 33
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Activation Status"
        '
        'rbtDeact
        '
        Me.rbtDeact.AutoSize = True
        Me.rbtDeact.Location = New System.Drawing.Point(191, 18)
        Me.rbtDeact.Name = "rbtDeact"
        Me.rbtDeact.Size = New System.Drawing.Size(89, 18)
        Me.rbtDeact.TabIndex = 1
        Me.rbtDeact.TabStop = True
        Me.rbtDeact.Text = "De-Activate"
        Me.rbtDeact.UseVisualStyleBackColor = True
        '
        'rbtAct
        '
        Me.rbtAct.AutoSize = True
        Me.rbtAct.Location = New System.Drawing.Point(109, 18)
        Me.rbtAct.Name = "rbtAct"
        Me.rbtAct.Size = New System.Drawing.Size(70, 18)
        Me.rbtAct.TabIndex = 0
        Me.rbtAct.TabStop = True
        Me.rbtAct.Text = "Activate"
        Me.rbtAct.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.Black
        Me.btnExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Image = Global.talleNex.My.Resources.Resources.close
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(518, 493)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 30)
        Me.btnExit.TabIndex = 13
        Me.btnExit.Text = "E&xit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnAct
        '
        Me.btnAct.BackColor = System.Drawing.Color.Black
        Me.btnAct.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnAct.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnAct.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAct.ForeColor = System.Drawing.Color.White
        Me.btnAct.Image = Global.talleNex.My.Resources.Resources.application_key
        Me.btnAct.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAct.Location = New System.Drawing.Point(419, 493)
        Me.btnAct.Name = "btnAct"
        Me.btnAct.Size = New System.Drawing.Size(98, 30)
        Me.btnAct.TabIndex = 12
        Me.btnAct.Text = "&Activate"
        Me.btnAct.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAct.UseVisualStyleBackColor = False
        '
        'txtKey
        '
        Me.txtKey.ForeColor = System.Drawing.Color.Black
        Me.txtKey.Location = New System.Drawing.Point(129, 168)
        Me.txtKey.Mask = "CCCC-CCCC-CCCC-CCCC"
        Me.txtKey.Name = "txtKey"
        Me.txtKey.Size = New System.Drawing.Size(196, 22)
        Me.txtKey.TabIndex = 0
        '
        'gbConMode
        '
        Me.gbConMode.Controls.Add(Me.rbtClient)
        Me.gbConMode.Controls.Add(Me.rbtServer)
        Me.gbConMode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbConMode.ForeColor = System.Drawing.Color.White
        Me.gbConMode.Location = New System.Drawing.Point(347, 106)
        Me.gbConMode.Name = "gbConMode"
        Me.gbConMode.Size = New System.Drawing.Size(251, 44)
        Me.gbConMode.TabIndex = 35
        Me.gbConMode.TabStop = False
        Me.gbConMode.Text = "Connection Mode"
        '
        'rbtClient
        '
        Me.rbtClient.AutoSize = True
        Me.rbtClient.Location = New System.Drawing.Point(190, 18)
        Me.rbtClient.Name = "rbtClient"
        Me.rbtClient.Size = New System.Drawing.Size(55, 18)
        Me.rbtClient.TabIndex = 10
        Me.rbtClient.TabStop = True
        Me.rbtClient.Text = "Client"
        Me.rbtClient.UseVisualStyleBackColor = True
        '
        'rbtServer
        '
        Me.rbtServer.AutoSize = True
        Me.rbtServer.Checked = True
        Me.rbtServer.Location = New System.Drawing.Point(117, 18)
        Me.rbtServer.Name = "rbtServer"
        Me.rbtServer.Size = New System.Drawing.Size(60, 18)
        Me.rbtServer.TabIndex = 9
        Me.rbtServer.TabStop = True
        Me.rbtServer.Text = "Server"
        Me.rbtServer.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(111, 224)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(14, 14)
        Me.Label19.TabIndex = 36
        Me.Label19.Text = "*"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(389, 224)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(14, 14)
        Me.Label22.TabIndex = 37
        Me.Label22.Text = "*"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(111, 249)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(14, 14)
        Me.Label23.TabIndex = 38
        Me.Label23.Text = "*"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(111, 302)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(14, 14)
        Me.Label24.TabIndex = 39
        Me.Label24.Text = "*"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(389, 302)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(14, 14)
        Me.Label25.TabIndex = 40
        Me.Label25.Text = "*"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(389, 329)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(14, 14)
        Me.Label26.TabIndex = 41
        Me.Label26.Text = "*"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(111, 329)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(14, 14)
        Me.Label27.TabIndex = 42
        Me.Label27.Text = "*"
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.Black
        Me.pnl_Header.Controls.Add(Me.btnGetTrial)
        Me.pnl_Header.Controls.Add(Me.Label9)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(624, 57)
        Me.pnl_Header.TabIndex = 43
        '
        'Pnl_ProductKey
        '
        Me.Pnl_ProductKey.BackColor = System.Drawing.Color.SteelBlue
        Me.Pnl_ProductKey.Controls.Add(Me.Label10)
        Me.Pnl_ProductKey.Controls.Add(Me.txtSerial)
        Me.Pnl_ProductKey.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pnl_ProductKey.Location = New System.Drawing.Point(0, 57)
        Me.Pnl_ProductKey.Name = "Pnl_ProductKey"
        Me.Pnl_ProductKey.Size = New System.Drawing.Size(624, 41)
        Me.Pnl_ProductKey.TabIndex = 44
        '
        'btnGetTrial
        '
        Me.btnGetTrial.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetTrial.BackColor = System.Drawing.Color.Green
        Me.btnGetTrial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGetTrial.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetTrial.Location = New System.Drawing.Point(530, 0)
        Me.btnGetTrial.Name = "btnGetTrial"
        Me.btnGetTrial.Size = New System.Drawing.Size(93, 25)
        Me.btnGetTrial.TabIndex = 19
        Me.btnGetTrial.Text = "Get Trial"
        Me.btnGetTrial.UseVisualStyleBackColor = False
        '
        'frmRegistration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(624, 544)
        Me.ControlBox = False
        Me.Controls.Add(Me.Pnl_ProductKey)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.gbConMode)
        Me.Controls.Add(Me.txtKey)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnVerify)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnAct)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtOrgPin)
        Me.Controls.Add(Me.cboOrgCity)
        Me.Controls.Add(Me.cboOrgState)
        Me.Controls.Add(Me.cboOrgCountry)
        Me.Controls.Add(Me.txtOrgAdd2)
        Me.Controls.Add(Me.txtOrgAdd1)
        Me.Controls.Add(Me.txtOrgPhone)
        Me.Controls.Add(Me.txtOrgEmail)
        Me.Controls.Add(Me.txtOrg)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegistration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gbConMode.ResumeLayout(False)
        Me.gbConMode.PerformLayout()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.Pnl_ProductKey.ResumeLayout(False)
        Me.Pnl_ProductKey.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtOrg As CustomTextBox.CustomTextBox
    Friend WithEvents txtOrgEmail As CustomTextBox.CustomTextBox
    Friend WithEvents txtOrgPhone As CustomTextBox.CustomTextBox
    Friend WithEvents txtOrgAdd1 As CustomTextBox.CustomTextBox
    Friend WithEvents txtOrgAdd2 As CustomTextBox.CustomTextBox
    Friend WithEvents cboOrgCountry As CustomComboBox
    Friend WithEvents cboOrgState As CustomComboBox
    Friend WithEvents cboOrgCity As CustomComboBox
    Friend WithEvents txtOrgPin As CustomTextBox.CustomTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtSerial As CustomTextBox.CustomTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtContMobile As CustomTextBox.CustomTextBox
    Friend WithEvents txtContEmail As CustomTextBox.CustomTextBox
    Friend WithEvents txtContPerson As CustomTextBox.CustomTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnAct As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnVerify As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtDeact As System.Windows.Forms.RadioButton
    Friend WithEvents rbtAct As System.Windows.Forms.RadioButton
    Friend WithEvents txtKey As System.Windows.Forms.MaskedTextBox
    Friend WithEvents gbConMode As System.Windows.Forms.GroupBox
    Friend WithEvents rbtClient As System.Windows.Forms.RadioButton
    Friend WithEvents rbtServer As System.Windows.Forms.RadioButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents Pnl_ProductKey As System.Windows.Forms.Panel
    Friend WithEvents btnGetTrial As System.Windows.Forms.Button
End Class
