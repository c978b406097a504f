<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CountryStateCity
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_CountryStateCity))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.LabelRemarks = New System.Windows.Forms.Label()
        Me.ddl_State = New talleNex.CustomComboBox()
        Me.Lbl_State = New System.Windows.Forms.Label()
        Me.Lbl_STDCode = New System.Windows.Forms.Label()
        Me.txt_STDCode = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.ddl_Country = New talleNex.CustomComboBox()
        Me.Lbl_Pincode = New System.Windows.Forms.Label()
        Me.lbl_CountryState = New System.Windows.Forms.Label()
        Me.txt_Pincode = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_CSC_Name = New CustomTextBox.CustomTextBox(Me.components)
        Me.Lbl_CSC = New System.Windows.Forms.Label()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tcMain = New System.Windows.Forms.TabControl()
        Me.tpCountry = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtContryRem = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCountry = New CustomTextBox.CustomTextBox(Me.components)
        Me.tpState = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtStateRem = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtState = New CustomTextBox.CustomTextBox(Me.components)
        Me.tpCity = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pnl_Header.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcMain.SuspendLayout()
        Me.tpCountry.SuspendLayout()
        Me.tpState.SuspendLayout()
        Me.tpCity.SuspendLayout()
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
        Me.pnl_Header.Size = New System.Drawing.Size(380, 34)
        Me.pnl_Header.TabIndex = 4
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(2, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(65, 19)
        Me.lbl_Header.TabIndex = 50
        Me.lbl_Header.Text = "Country"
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
        Me.btn_Exit.Location = New System.Drawing.Point(297, 1)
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
        Me.btn_Save.Location = New System.Drawing.Point(215, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'LabelRemarks
        '
        Me.LabelRemarks.AutoSize = True
        Me.LabelRemarks.Location = New System.Drawing.Point(7, 105)
        Me.LabelRemarks.Name = "LabelRemarks"
        Me.LabelRemarks.Size = New System.Drawing.Size(52, 14)
        Me.LabelRemarks.TabIndex = 64
        Me.LabelRemarks.Text = "Remarks"
        '
        'ddl_State
        '
        Me.ddl_State.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_State.ArrowColor = System.Drawing.Color.Black
        Me.ddl_State.BindedControl = CType(resources.GetObject("ddl_State.BindedControl"), talleNex.CustomComboBox.ControlloAssociato)
        Me.ddl_State.BorderStyle = talleNex.CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_State.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_State.ColumnNum = CType(1, Byte)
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
        Me.ddl_State.DropDownStyle = talleNex.CustomComboBox.CustomDropDownStyle.Normale
        Me.ddl_State.DropDownWidth = 141
        Me.ddl_State.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_State.GridLineHorizontal = False
        Me.ddl_State.GridLineVertical = False
        Me.ddl_State.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_State.HighlightBorderOnMouseEvents = True
        Me.ddl_State.LoadingType = talleNex.CustomComboBox.CaricamentoCombo.StringaSQL
        Me.ddl_State.Location = New System.Drawing.Point(58, 64)
        Me.ddl_State.ManagingFastMouseMoving = True
        Me.ddl_State.ManagingFastMouseMovingInterval = 30
        Me.ddl_State.Name = "ddl_State"
        Me.ddl_State.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_State.SelectedItem = Nothing
        Me.ddl_State.SelectedValue = Nothing
        Me.ddl_State.Size = New System.Drawing.Size(316, 23)
        Me.ddl_State.TabIndex = 1
        '
        'Lbl_State
        '
        Me.Lbl_State.AutoSize = True
        Me.Lbl_State.Location = New System.Drawing.Point(2, 69)
        Me.Lbl_State.Name = "Lbl_State"
        Me.Lbl_State.Size = New System.Drawing.Size(37, 14)
        Me.Lbl_State.TabIndex = 67
        Me.Lbl_State.Text = "State"
        '
        'Lbl_STDCode
        '
        Me.Lbl_STDCode.AutoSize = True
        Me.Lbl_STDCode.Location = New System.Drawing.Point(7, 77)
        Me.Lbl_STDCode.Name = "Lbl_STDCode"
        Me.Lbl_STDCode.Size = New System.Drawing.Size(62, 14)
        Me.Lbl_STDCode.TabIndex = 66
        Me.Lbl_STDCode.Text = "STD Code"
        '
        'txt_STDCode
        '
        Me.txt_STDCode.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NESSUNO
        Me.txt_STDCode.CustomInputTypeString = Nothing
        Me.txt_STDCode.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_STDCode.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_STDCode.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_STDCode.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txt_STDCode.IsValidated = False
        Me.txt_STDCode.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_STDCode.Location = New System.Drawing.Point(82, 74)
        Me.txt_STDCode.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_STDCode.MandatoryField = False
        Me.txt_STDCode.MaxLength = 20
        Me.txt_STDCode.Name = "txt_STDCode"
        Me.txt_STDCode.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NESSUNO
        Me.txt_STDCode.RegularExpression = Nothing
        Me.txt_STDCode.RegularExpressionErrorMessage = Nothing
        Me.txt_STDCode.ShowMessage = True
        Me.txt_STDCode.Size = New System.Drawing.Size(137, 22)
        Me.txt_STDCode.TabIndex = 2
        '
        'txt_Remarks
        '
        Me.txt_Remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NESSUNO
        Me.txt_Remarks.CustomInputTypeString = Nothing
        Me.txt_Remarks.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Remarks.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txt_Remarks.IsValidated = False
        Me.txt_Remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Remarks.Location = New System.Drawing.Point(82, 102)
        Me.txt_Remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Remarks.MandatoryField = False
        Me.txt_Remarks.MaxLength = 200
        Me.txt_Remarks.Multiline = True
        Me.txt_Remarks.Name = "txt_Remarks"
        Me.txt_Remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NESSUNO
        Me.txt_Remarks.RegularExpression = Nothing
        Me.txt_Remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_Remarks.ShowMessage = True
        Me.txt_Remarks.Size = New System.Drawing.Size(281, 35)
        Me.txt_Remarks.TabIndex = 3
        '
        'ddl_Country
        '
        Me.ddl_Country.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_Country.ArrowColor = System.Drawing.Color.Black
        Me.ddl_Country.BindedControl = CType(resources.GetObject("ddl_Country.BindedControl"), talleNex.CustomComboBox.ControlloAssociato)
        Me.ddl_Country.BorderStyle = talleNex.CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_Country.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_Country.ColumnNum = CType(1, Byte)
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
        Me.ddl_Country.DropDownStyle = talleNex.CustomComboBox.CustomDropDownStyle.Normale
        Me.ddl_Country.DropDownWidth = 141
        Me.ddl_Country.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_Country.GridLineHorizontal = False
        Me.ddl_Country.GridLineVertical = False
        Me.ddl_Country.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_Country.HighlightBorderOnMouseEvents = True
        Me.ddl_Country.LoadingType = talleNex.CustomComboBox.CaricamentoCombo.StringaSQL
        Me.ddl_Country.Location = New System.Drawing.Point(58, 39)
        Me.ddl_Country.ManagingFastMouseMoving = True
        Me.ddl_Country.ManagingFastMouseMovingInterval = 30
        Me.ddl_Country.Name = "ddl_Country"
        Me.ddl_Country.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_Country.SelectedItem = Nothing
        Me.ddl_Country.SelectedValue = Nothing
        Me.ddl_Country.Size = New System.Drawing.Size(316, 23)
        Me.ddl_Country.TabIndex = 0
        '
        'Lbl_Pincode
        '
        Me.Lbl_Pincode.AutoSize = True
        Me.Lbl_Pincode.Location = New System.Drawing.Point(7, 50)
        Me.Lbl_Pincode.Name = "Lbl_Pincode"
        Me.Lbl_Pincode.Size = New System.Drawing.Size(55, 14)
        Me.Lbl_Pincode.TabIndex = 52
        Me.Lbl_Pincode.Text = "Pin Code"
        '
        'lbl_CountryState
        '
        Me.lbl_CountryState.AutoSize = True
        Me.lbl_CountryState.Location = New System.Drawing.Point(2, 43)
        Me.lbl_CountryState.Name = "lbl_CountryState"
        Me.lbl_CountryState.Size = New System.Drawing.Size(50, 14)
        Me.lbl_CountryState.TabIndex = 49
        Me.lbl_CountryState.Text = "Country"
        '
        'txt_Pincode
        '
        Me.txt_Pincode.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NESSUNO
        Me.txt_Pincode.CustomInputTypeString = Nothing
        Me.txt_Pincode.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Pincode.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Pincode.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Pincode.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txt_Pincode.IsValidated = False
        Me.txt_Pincode.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Pincode.Location = New System.Drawing.Point(82, 47)
        Me.txt_Pincode.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Pincode.MandatoryField = False
        Me.txt_Pincode.MaxLength = 20
        Me.txt_Pincode.Name = "txt_Pincode"
        Me.txt_Pincode.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NESSUNO
        Me.txt_Pincode.RegularExpression = Nothing
        Me.txt_Pincode.RegularExpressionErrorMessage = Nothing
        Me.txt_Pincode.ShowMessage = True
        Me.txt_Pincode.Size = New System.Drawing.Size(137, 22)
        Me.txt_Pincode.TabIndex = 1
        '
        'txt_CSC_Name
        '
        Me.txt_CSC_Name.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NESSUNO
        Me.txt_CSC_Name.CustomInputTypeString = Nothing
        Me.txt_CSC_Name.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_CSC_Name.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_CSC_Name.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_CSC_Name.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txt_CSC_Name.IsValidated = False
        Me.txt_CSC_Name.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_CSC_Name.Location = New System.Drawing.Point(82, 21)
        Me.txt_CSC_Name.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_CSC_Name.MandatoryField = False
        Me.txt_CSC_Name.MaxLength = 100
        Me.txt_CSC_Name.Name = "txt_CSC_Name"
        Me.txt_CSC_Name.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NESSUNO
        Me.txt_CSC_Name.RegularExpression = Nothing
        Me.txt_CSC_Name.RegularExpressionErrorMessage = Nothing
        Me.txt_CSC_Name.ShowMessage = True
        Me.txt_CSC_Name.Size = New System.Drawing.Size(281, 22)
        Me.txt_CSC_Name.TabIndex = 0
        '
        'Lbl_CSC
        '
        Me.Lbl_CSC.AutoSize = True
        Me.Lbl_CSC.Location = New System.Drawing.Point(7, 24)
        Me.Lbl_CSC.Name = "Lbl_CSC"
        Me.Lbl_CSC.Size = New System.Drawing.Size(62, 14)
        Me.Lbl_CSC.TabIndex = 0
        Me.Lbl_CSC.Text = "City Name"
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'tcMain
        '
        Me.tcMain.Controls.Add(Me.tpCountry)
        Me.tcMain.Controls.Add(Me.tpState)
        Me.tcMain.Controls.Add(Me.tpCity)
        Me.tcMain.Location = New System.Drawing.Point(3, 92)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(374, 173)
        Me.tcMain.TabIndex = 2
        '
        'tpCountry
        '
        Me.tpCountry.Controls.Add(Me.Label9)
        Me.tpCountry.Controls.Add(Me.Label1)
        Me.tpCountry.Controls.Add(Me.txtContryRem)
        Me.tpCountry.Controls.Add(Me.Label2)
        Me.tpCountry.Controls.Add(Me.txtCountry)
        Me.tpCountry.Location = New System.Drawing.Point(4, 23)
        Me.tpCountry.Name = "tpCountry"
        Me.tpCountry.Padding = New System.Windows.Forms.Padding(3)
        Me.tpCountry.Size = New System.Drawing.Size(366, 146)
        Me.tpCountry.TabIndex = 0
        Me.tpCountry.Text = "Country Master"
        Me.tpCountry.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(88, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 14)
        Me.Label9.TabIndex = 88
        Me.Label9.Text = "*"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 14)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "Remarks"
        '
        'txtContryRem
        '
        Me.txtContryRem.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NESSUNO
        Me.txtContryRem.CustomInputTypeString = Nothing
        Me.txtContryRem.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txtContryRem.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txtContryRem.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtContryRem.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txtContryRem.IsValidated = False
        Me.txtContryRem.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtContryRem.Location = New System.Drawing.Point(6, 94)
        Me.txtContryRem.MandatoryColor = System.Drawing.Color.Empty
        Me.txtContryRem.MandatoryField = False
        Me.txtContryRem.MaxLength = 200
        Me.txtContryRem.Multiline = True
        Me.txtContryRem.Name = "txtContryRem"
        Me.txtContryRem.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NESSUNO
        Me.txtContryRem.RegularExpression = Nothing
        Me.txtContryRem.RegularExpressionErrorMessage = Nothing
        Me.txtContryRem.ShowMessage = True
        Me.txtContryRem.Size = New System.Drawing.Size(357, 35)
        Me.txtContryRem.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 14)
        Me.Label2.TabIndex = 65
        Me.Label2.Text = "Country Name"
        '
        'txtCountry
        '
        Me.txtCountry.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NESSUNO
        Me.txtCountry.CustomInputTypeString = Nothing
        Me.txtCountry.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txtCountry.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txtCountry.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtCountry.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txtCountry.IsValidated = False
        Me.txtCountry.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtCountry.Location = New System.Drawing.Point(6, 41)
        Me.txtCountry.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCountry.MandatoryField = False
        Me.txtCountry.MaxLength = 100
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NESSUNO
        Me.txtCountry.RegularExpression = Nothing
        Me.txtCountry.RegularExpressionErrorMessage = Nothing
        Me.txtCountry.ShowMessage = True
        Me.txtCountry.Size = New System.Drawing.Size(357, 22)
        Me.txtCountry.TabIndex = 0
        '
        'tpState
        '
        Me.tpState.Controls.Add(Me.Label5)
        Me.tpState.Controls.Add(Me.Label3)
        Me.tpState.Controls.Add(Me.txtStateRem)
        Me.tpState.Controls.Add(Me.Label4)
        Me.tpState.Controls.Add(Me.txtState)
        Me.tpState.Location = New System.Drawing.Point(4, 23)
        Me.tpState.Name = "tpState"
        Me.tpState.Padding = New System.Windows.Forms.Padding(3)
        Me.tpState.Size = New System.Drawing.Size(366, 146)
        Me.tpState.TabIndex = 1
        Me.tpState.Text = "State Master"
        Me.tpState.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(76, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 14)
        Me.Label5.TabIndex = 88
        Me.Label5.Text = "*"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 14)
        Me.Label3.TabIndex = 72
        Me.Label3.Text = "Remarks"
        '
        'txtStateRem
        '
        Me.txtStateRem.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NESSUNO
        Me.txtStateRem.CustomInputTypeString = Nothing
        Me.txtStateRem.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txtStateRem.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txtStateRem.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtStateRem.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txtStateRem.IsValidated = False
        Me.txtStateRem.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtStateRem.Location = New System.Drawing.Point(7, 91)
        Me.txtStateRem.MandatoryColor = System.Drawing.Color.Empty
        Me.txtStateRem.MandatoryField = False
        Me.txtStateRem.MaxLength = 200
        Me.txtStateRem.Multiline = True
        Me.txtStateRem.Name = "txtStateRem"
        Me.txtStateRem.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NESSUNO
        Me.txtStateRem.RegularExpression = Nothing
        Me.txtStateRem.RegularExpressionErrorMessage = Nothing
        Me.txtStateRem.ShowMessage = True
        Me.txtStateRem.Size = New System.Drawing.Size(357, 35)
        Me.txtStateRem.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 14)
        Me.Label4.TabIndex = 69
        Me.Label4.Text = "State Name"
        '
        'txtState
        '
        Me.txtState.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NESSUNO
        Me.txtState.CustomInputTypeString = Nothing
        Me.txtState.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txtState.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txtState.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtState.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txtState.IsValidated = False
        Me.txtState.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtState.Location = New System.Drawing.Point(7, 38)
        Me.txtState.MandatoryColor = System.Drawing.Color.Empty
        Me.txtState.MandatoryField = False
        Me.txtState.MaxLength = 100
        Me.txtState.Name = "txtState"
        Me.txtState.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NESSUNO
        Me.txtState.RegularExpression = Nothing
        Me.txtState.RegularExpressionErrorMessage = Nothing
        Me.txtState.ShowMessage = True
        Me.txtState.Size = New System.Drawing.Size(357, 22)
        Me.txtState.TabIndex = 0
        '
        'tpCity
        '
        Me.tpCity.Controls.Add(Me.Label6)
        Me.tpCity.Controls.Add(Me.LabelRemarks)
        Me.tpCity.Controls.Add(Me.Lbl_STDCode)
        Me.tpCity.Controls.Add(Me.txt_Remarks)
        Me.tpCity.Controls.Add(Me.Lbl_CSC)
        Me.tpCity.Controls.Add(Me.txt_STDCode)
        Me.tpCity.Controls.Add(Me.txt_CSC_Name)
        Me.tpCity.Controls.Add(Me.Lbl_Pincode)
        Me.tpCity.Controls.Add(Me.txt_Pincode)
        Me.tpCity.Location = New System.Drawing.Point(4, 23)
        Me.tpCity.Name = "tpCity"
        Me.tpCity.Size = New System.Drawing.Size(366, 146)
        Me.tpCity.TabIndex = 2
        Me.tpCity.Text = "City Master"
        Me.tpCity.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(67, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 14)
        Me.Label6.TabIndex = 88
        Me.Label6.Text = "*"
        '
        'frm_CountryStateCity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(380, 270)
        Me.Controls.Add(Me.ddl_State)
        Me.Controls.Add(Me.tcMain)
        Me.Controls.Add(Me.Lbl_State)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.lbl_CountryState)
        Me.Controls.Add(Me.ddl_Country)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frm_CountryStateCity"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_CountryStateCity"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcMain.ResumeLayout(False)
        Me.tpCountry.ResumeLayout(False)
        Me.tpCountry.PerformLayout()
        Me.tpState.ResumeLayout(False)
        Me.tpState.PerformLayout()
        Me.tpCity.ResumeLayout(False)
        Me.tpCity.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents ddl_Country As talleNex.CustomComboBox
    Friend WithEvents Lbl_Pincode As System.Windows.Forms.Label
    Friend WithEvents lbl_CountryState As System.Windows.Forms.Label
    Friend WithEvents txt_Pincode As CustomTextBox.CustomTextBox
    Friend WithEvents txt_CSC_Name As CustomTextBox.CustomTextBox
    Friend WithEvents Lbl_CSC As System.Windows.Forms.Label
    Friend WithEvents LabelRemarks As System.Windows.Forms.Label
    Friend WithEvents txt_Remarks As CustomTextBox.CustomTextBox
    Friend WithEvents Lbl_STDCode As System.Windows.Forms.Label
    Friend WithEvents txt_STDCode As CustomTextBox.CustomTextBox
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents ddl_State As CustomComboBox
    Friend WithEvents Lbl_State As System.Windows.Forms.Label
    Friend WithEvents tcMain As System.Windows.Forms.TabControl
    Friend WithEvents tpCountry As System.Windows.Forms.TabPage
    Friend WithEvents tpState As System.Windows.Forms.TabPage
    Friend WithEvents tpCity As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtContryRem As CustomTextBox.CustomTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCountry As CustomTextBox.CustomTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtStateRem As CustomTextBox.CustomTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtState As CustomTextBox.CustomTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
End Class
