<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDevice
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDevice))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtCode = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtSortNm = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtName = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtIp = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtPass = New CustomTextBox.CustomTextBox(Me.components)
        Me.txtComPort = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtPortNum = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtDevSno = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cboBrand = New CustomComboBox()
        Me.lblBrand = New System.Windows.Forms.Label()
        Me.txtUniqueNo = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ddl_branch = New CustomComboBox()
        Me.cboDirection = New CustomComboBox()
        Me.cbo_product = New CustomComboBox()
        Me.cboCategory = New CustomComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cboDevFor = New CustomComboBox()
        Me.LblDevfor = New System.Windows.Forms.Label()
        Me.txt_ServerIP = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cboDevStat = New CustomComboBox()
        Me.cboBaud = New CustomComboBox()
        Me.cboConnectionType = New CustomComboBox()
        Me.pnl_Header.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btnExit)
        Me.pnl_Header.Controls.Add(Me.btnSave)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(709, 33)
        Me.pnl_Header.TabIndex = 14
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(3, 10)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(92, 14)
        Me.lbl_Header.TabIndex = 9
        Me.lbl_Header.Text = "Device Master"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Image = My.Resources.Resources.close
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(628, 2)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 30)
        Me.btnExit.TabIndex = 1
        Me.btnExit.Text = "E&xit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Image = My.Resources.Resources.Save_icon
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(546, 2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 30)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(345, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Code"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(345, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Short  Name"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(345, 109)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Location"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(17, 107)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Direction"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(17, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Communication"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(345, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 16)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Category"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(17, 51)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 16)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Device IP"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(355, 51)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 16)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Baud Rate"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(17, 101)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 16)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Password"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(355, 27)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 16)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Comm Port"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(354, 101)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 16)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Status"
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(17, 76)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(95, 16)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Device Port No."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(810, 231)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 16)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "Company"
        Me.Label14.Visible = False
        '
        'txtCode
        '
        Me.txtCode.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KEEP_UPPER
        Me.txtCode.CustomInputTypeString = Nothing
        Me.txtCode.DisabledBackColor = System.Drawing.Color.White
        Me.txtCode.DisabledForeColor = System.Drawing.Color.Black
        Me.txtCode.EnterFocusColor = System.Drawing.Color.White
        Me.txtCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALL
        Me.txtCode.IsValidated = False
        Me.txtCode.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtCode.Location = New System.Drawing.Point(432, 52)
        Me.txtCode.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCode.MandatoryField = False
        Me.txtCode.MaxLength = 16
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txtCode.RegularExpression = Nothing
        Me.txtCode.RegularExpressionErrorMessage = Nothing
        Me.txtCode.ShowMessage = True
        Me.txtCode.Size = New System.Drawing.Size(238, 22)
        Me.txtCode.TabIndex = 3
        '
        'txtSortNm
        '
        Me.txtSortNm.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KEEP_UPPER
        Me.txtSortNm.CustomInputTypeString = Nothing
        Me.txtSortNm.DisabledBackColor = System.Drawing.Color.Empty
        Me.txtSortNm.DisabledForeColor = System.Drawing.Color.Black
        Me.txtSortNm.EnterFocusColor = System.Drawing.Color.White
        Me.txtSortNm.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSortNm.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALL
        Me.txtSortNm.IsValidated = False
        Me.txtSortNm.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtSortNm.Location = New System.Drawing.Point(431, 78)
        Me.txtSortNm.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSortNm.MandatoryField = False
        Me.txtSortNm.MaxLength = 80
        Me.txtSortNm.Name = "txtSortNm"
        Me.txtSortNm.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txtSortNm.RegularExpression = Nothing
        Me.txtSortNm.RegularExpressionErrorMessage = Nothing
        Me.txtSortNm.ShowMessage = True
        Me.txtSortNm.Size = New System.Drawing.Size(239, 22)
        Me.txtSortNm.TabIndex = 5
        '
        'txtName
        '
        Me.txtName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KEEP_UPPER
        Me.txtName.CustomInputTypeString = Nothing
        Me.txtName.DisabledBackColor = System.Drawing.Color.White
        Me.txtName.DisabledForeColor = System.Drawing.Color.Black
        Me.txtName.EnterFocusColor = System.Drawing.Color.White
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALL
        Me.txtName.IsValidated = False
        Me.txtName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtName.Location = New System.Drawing.Point(84, 79)
        Me.txtName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName.MandatoryField = False
        Me.txtName.MaxLength = 150
        Me.txtName.Name = "txtName"
        Me.txtName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txtName.RegularExpression = Nothing
        Me.txtName.RegularExpressionErrorMessage = Nothing
        Me.txtName.ShowMessage = True
        Me.txtName.Size = New System.Drawing.Size(231, 22)
        Me.txtName.TabIndex = 4
        '
        'txtIp
        '
        Me.txtIp.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KEEP_UPPER
        Me.txtIp.CustomInputTypeString = Nothing
        Me.txtIp.DisabledBackColor = System.Drawing.Color.White
        Me.txtIp.DisabledForeColor = System.Drawing.Color.Black
        Me.txtIp.EnterFocusColor = System.Drawing.Color.White
        Me.txtIp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIp.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALL
        Me.txtIp.IsValidated = False
        Me.txtIp.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtIp.Location = New System.Drawing.Point(119, 50)
        Me.txtIp.MandatoryColor = System.Drawing.Color.Empty
        Me.txtIp.MandatoryField = False
        Me.txtIp.MaxLength = 15
        Me.txtIp.Name = "txtIp"
        Me.txtIp.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txtIp.RegularExpression = Nothing
        Me.txtIp.RegularExpressionErrorMessage = Nothing
        Me.txtIp.ShowMessage = True
        Me.txtIp.Size = New System.Drawing.Size(209, 22)
        Me.txtIp.TabIndex = 1
        '
        'txtPass
        '
        Me.txtPass.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KEEP_UPPER
        Me.txtPass.CustomInputTypeString = Nothing
        Me.txtPass.DisabledBackColor = System.Drawing.Color.White
        Me.txtPass.DisabledForeColor = System.Drawing.Color.Black
        Me.txtPass.EnterFocusColor = System.Drawing.Color.White
        Me.txtPass.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPass.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALL
        Me.txtPass.IsValidated = False
        Me.txtPass.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtPass.Location = New System.Drawing.Point(119, 100)
        Me.txtPass.MandatoryColor = System.Drawing.Color.Empty
        Me.txtPass.MandatoryField = False
        Me.txtPass.MaxLength = 8
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txtPass.RegularExpression = Nothing
        Me.txtPass.RegularExpressionErrorMessage = Nothing
        Me.txtPass.ShowMessage = True
        Me.txtPass.Size = New System.Drawing.Size(209, 22)
        Me.txtPass.TabIndex = 3
        Me.txtPass.Text = "0"
        '
        'txtComPort
        '
        Me.txtComPort.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KEEP_UPPER
        Me.txtComPort.CustomInputTypeString = Nothing
        Me.txtComPort.DisabledBackColor = System.Drawing.Color.White
        Me.txtComPort.DisabledForeColor = System.Drawing.Color.Black
        Me.txtComPort.EnterFocusColor = System.Drawing.Color.White
        Me.txtComPort.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComPort.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NUMERIC_NEGATIVE
        Me.txtComPort.IsValidated = False
        Me.txtComPort.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtComPort.Location = New System.Drawing.Point(452, 24)
        Me.txtComPort.MandatoryColor = System.Drawing.Color.Empty
        Me.txtComPort.MandatoryField = False
        Me.txtComPort.MaxLength = 8
        Me.txtComPort.Name = "txtComPort"
        Me.txtComPort.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txtComPort.RegularExpression = Nothing
        Me.txtComPort.RegularExpressionErrorMessage = Nothing
        Me.txtComPort.ShowMessage = True
        Me.txtComPort.Size = New System.Drawing.Size(218, 22)
        Me.txtComPort.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(319, 30)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(15, 14)
        Me.Label15.TabIndex = 88
        Me.Label15.Text = "*"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(318, 82)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(15, 14)
        Me.Label16.TabIndex = 89
        Me.Label16.Text = "*"
        '
        'txtPortNum
        '
        Me.txtPortNum.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KEEP_UPPER
        Me.txtPortNum.CustomInputTypeString = Nothing
        Me.txtPortNum.DisabledBackColor = System.Drawing.Color.White
        Me.txtPortNum.DisabledForeColor = System.Drawing.Color.Black
        Me.txtPortNum.EnterFocusColor = System.Drawing.Color.White
        Me.txtPortNum.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPortNum.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NUMERIC_NEGATIVE
        Me.txtPortNum.IsValidated = False
        Me.txtPortNum.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtPortNum.Location = New System.Drawing.Point(119, 75)
        Me.txtPortNum.MandatoryColor = System.Drawing.Color.Empty
        Me.txtPortNum.MandatoryField = False
        Me.txtPortNum.MaxLength = 8
        Me.txtPortNum.Name = "txtPortNum"
        Me.txtPortNum.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txtPortNum.RegularExpression = Nothing
        Me.txtPortNum.RegularExpressionErrorMessage = Nothing
        Me.txtPortNum.ShowMessage = True
        Me.txtPortNum.Size = New System.Drawing.Size(209, 22)
        Me.txtPortNum.TabIndex = 2
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(674, 108)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(15, 14)
        Me.Label17.TabIndex = 90
        Me.Label17.Text = "*"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDevSno)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.cboBrand)
        Me.GroupBox1.Controls.Add(Me.lblBrand)
        Me.GroupBox1.Controls.Add(Me.txtUniqueNo)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.ddl_branch)
        Me.GroupBox1.Controls.Add(Me.cboDirection)
        Me.GroupBox1.Controls.Add(Me.cbo_product)
        Me.GroupBox1.Controls.Add(Me.cboCategory)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txtCode)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtSortNm)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 39)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(697, 162)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "General Information"
        '
        'txtDevSno
        '
        Me.txtDevSno.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KEEP_UPPER
        Me.txtDevSno.CustomInputTypeString = Nothing
        Me.txtDevSno.DisabledBackColor = System.Drawing.Color.White
        Me.txtDevSno.DisabledForeColor = System.Drawing.Color.Black
        Me.txtDevSno.EnterFocusColor = System.Drawing.Color.White
        Me.txtDevSno.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALL
        Me.txtDevSno.IsValidated = False
        Me.txtDevSno.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtDevSno.Location = New System.Drawing.Point(432, 132)
        Me.txtDevSno.MandatoryColor = System.Drawing.Color.Empty
        Me.txtDevSno.MandatoryField = False
        Me.txtDevSno.MaxLength = 20
        Me.txtDevSno.Name = "txtDevSno"
        Me.txtDevSno.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txtDevSno.RegularExpression = Nothing
        Me.txtDevSno.RegularExpressionErrorMessage = Nothing
        Me.txtDevSno.ShowMessage = True
        Me.txtDevSno.Size = New System.Drawing.Size(238, 22)
        Me.txtDevSno.TabIndex = 9
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(345, 135)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(54, 14)
        Me.Label23.TabIndex = 144
        Me.Label23.Text = "Serial No"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Location = New System.Drawing.Point(319, 56)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(15, 14)
        Me.Label24.TabIndex = 142
        Me.Label24.Text = "*"
        '
        'cboBrand
        '
        Me.cboBrand.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboBrand.ArrowColor = System.Drawing.Color.Black
        Me.cboBrand.BindedControl = CType(resources.GetObject("cboBrand.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.cboBrand.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.cboBrand.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboBrand.ColumnNum = 1
        Me.cboBrand.ColumnWidth = "121"
        Me.cboBrand.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboBrand.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboBrand.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboBrand.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboBrand.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboBrand.DisplayMember = "Text"
        Me.cboBrand.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboBrand.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cboBrand.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboBrand.DropDownForeColor = System.Drawing.Color.Black
        Me.cboBrand.DropDownStyle = CustomComboBox.CustomDropDownStyle.Standard
        Me.cboBrand.DropDownWidth = 141
        Me.cboBrand.GridLineColor = System.Drawing.Color.LightGray
        Me.cboBrand.GridLineHorizontal = False
        Me.cboBrand.GridLineVertical = False
        Me.cboBrand.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cboBrand.HighlightBorderOnMouseEvents = True
        Me.cboBrand.LoadingType = CustomComboBox.CaricamentoCombo.ComboBoxItem
        Me.cboBrand.Location = New System.Drawing.Point(84, 25)
        Me.cboBrand.ManagingFastMouseMoving = True
        Me.cboBrand.ManagingFastMouseMovingInterval = 30
        Me.cboBrand.Name = "cboBrand"
        Me.cboBrand.NormalBorderColor = System.Drawing.Color.Black
        Me.cboBrand.SelectedItem = Nothing
        Me.cboBrand.SelectedValue = Nothing
        Me.cboBrand.Size = New System.Drawing.Size(231, 23)
        Me.cboBrand.TabIndex = 0
        '
        'lblBrand
        '
        Me.lblBrand.AutoSize = True
        Me.lblBrand.Location = New System.Drawing.Point(17, 30)
        Me.lblBrand.Name = "lblBrand"
        Me.lblBrand.Size = New System.Drawing.Size(38, 14)
        Me.lblBrand.TabIndex = 140
        Me.lblBrand.Text = "Brand"
        '
        'txtUniqueNo
        '
        Me.txtUniqueNo.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KEEP_UPPER
        Me.txtUniqueNo.CustomInputTypeString = Nothing
        Me.txtUniqueNo.DisabledBackColor = System.Drawing.Color.White
        Me.txtUniqueNo.DisabledForeColor = System.Drawing.Color.Black
        Me.txtUniqueNo.EnterFocusColor = System.Drawing.Color.White
        Me.txtUniqueNo.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALL
        Me.txtUniqueNo.IsValidated = False
        Me.txtUniqueNo.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtUniqueNo.Location = New System.Drawing.Point(84, 132)
        Me.txtUniqueNo.MandatoryColor = System.Drawing.Color.Empty
        Me.txtUniqueNo.MandatoryField = False
        Me.txtUniqueNo.MaxLength = 16
        Me.txtUniqueNo.Name = "txtUniqueNo"
        Me.txtUniqueNo.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txtUniqueNo.RegularExpression = Nothing
        Me.txtUniqueNo.RegularExpressionErrorMessage = Nothing
        Me.txtUniqueNo.ShowMessage = True
        Me.txtUniqueNo.Size = New System.Drawing.Size(231, 22)
        Me.txtUniqueNo.TabIndex = 8
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(17, 135)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 14)
        Me.Label22.TabIndex = 138
        Me.Label22.Text = "Unique No"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(673, 56)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(15, 14)
        Me.Label20.TabIndex = 137
        Me.Label20.Text = "*"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(674, 30)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(15, 14)
        Me.Label19.TabIndex = 136
        Me.Label19.Text = "*"
        '
        'ddl_branch
        '
        Me.ddl_branch.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_branch.ArrowColor = System.Drawing.Color.Black
        Me.ddl_branch.BindedControl = Nothing
        Me.ddl_branch.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_branch.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_branch.ColumnNum = 2
        Me.ddl_branch.ColumnWidth = "121;0"
        Me.ddl_branch.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_branch.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_branch.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_branch.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_branch.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_branch.DisplayMember = "Text"
        Me.ddl_branch.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_branch.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_branch.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_branch.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.Standard
        Me.ddl_branch.DropDownWidth = 141
        Me.ddl_branch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddl_branch.GridLineColor = System.Drawing.Color.CornflowerBlue
        Me.ddl_branch.GridLineHorizontal = False
        Me.ddl_branch.GridLineVertical = False
        Me.ddl_branch.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_branch.HighlightBorderOnMouseEvents = True
        Me.ddl_branch.LoadingType = CustomComboBox.CaricamentoCombo.ComboBoxItem
        Me.ddl_branch.Location = New System.Drawing.Point(432, 104)
        Me.ddl_branch.ManagingFastMouseMoving = True
        Me.ddl_branch.ManagingFastMouseMovingInterval = 30
        Me.ddl_branch.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ddl_branch.Name = "ddl_branch"
        Me.ddl_branch.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_branch.SelectedItem = Nothing
        Me.ddl_branch.SelectedValue = Nothing
        Me.ddl_branch.Size = New System.Drawing.Size(238, 23)
        Me.ddl_branch.TabIndex = 7
        '
        'cboDirection
        '
        Me.cboDirection.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboDirection.ArrowColor = System.Drawing.Color.Black
        Me.cboDirection.BindedControl = Nothing
        Me.cboDirection.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.cboDirection.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboDirection.ColumnNum = 1
        Me.cboDirection.ColumnWidth = "121"
        Me.cboDirection.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboDirection.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboDirection.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboDirection.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboDirection.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboDirection.DisplayMember = "Text"
        Me.cboDirection.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboDirection.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cboDirection.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboDirection.DropDownForeColor = System.Drawing.Color.Black
        Me.cboDirection.DropDownStyle = CustomComboBox.CustomDropDownStyle.Standard
        Me.cboDirection.DropDownWidth = 141
        Me.cboDirection.GridLineColor = System.Drawing.Color.LightGray
        Me.cboDirection.GridLineHorizontal = False
        Me.cboDirection.GridLineVertical = False
        Me.cboDirection.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cboDirection.HighlightBorderOnMouseEvents = True
        Me.cboDirection.LoadingType = CustomComboBox.CaricamentoCombo.ComboBoxItem
        Me.cboDirection.Location = New System.Drawing.Point(84, 105)
        Me.cboDirection.ManagingFastMouseMoving = True
        Me.cboDirection.ManagingFastMouseMovingInterval = 30
        Me.cboDirection.Name = "cboDirection"
        Me.cboDirection.NormalBorderColor = System.Drawing.Color.Black
        Me.cboDirection.SelectedItem = Nothing
        Me.cboDirection.SelectedValue = Nothing
        Me.cboDirection.Size = New System.Drawing.Size(231, 23)
        Me.cboDirection.TabIndex = 6
        '
        'cbo_product
        '
        Me.cbo_product.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbo_product.ArrowColor = System.Drawing.Color.Black
        Me.cbo_product.BindedControl = Nothing
        Me.cbo_product.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.cbo_product.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbo_product.ColumnNum = 2
        Me.cbo_product.ColumnWidth = "121;0"
        Me.cbo_product.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbo_product.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbo_product.DisabledBackColor = System.Drawing.Color.White
        Me.cbo_product.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbo_product.DisabledForeColor = System.Drawing.Color.Black
        Me.cbo_product.DisplayMember = "Text"
        Me.cbo_product.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbo_product.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cbo_product.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbo_product.DropDownForeColor = System.Drawing.Color.Black
        Me.cbo_product.DropDownStyle = CustomComboBox.CustomDropDownStyle.Standard
        Me.cbo_product.DropDownWidth = 141
        Me.cbo_product.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_product.GridLineColor = System.Drawing.Color.CornflowerBlue
        Me.cbo_product.GridLineHorizontal = False
        Me.cbo_product.GridLineVertical = False
        Me.cbo_product.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cbo_product.HighlightBorderOnMouseEvents = True
        Me.cbo_product.LoadingType = CustomComboBox.CaricamentoCombo.ComboBoxItem
        Me.cbo_product.Location = New System.Drawing.Point(84, 52)
        Me.cbo_product.ManagingFastMouseMoving = True
        Me.cbo_product.ManagingFastMouseMovingInterval = 30
        Me.cbo_product.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbo_product.Name = "cbo_product"
        Me.cbo_product.NormalBorderColor = System.Drawing.Color.Black
        Me.cbo_product.SelectedItem = Nothing
        Me.cbo_product.SelectedValue = Nothing
        Me.cbo_product.Size = New System.Drawing.Size(231, 23)
        Me.cbo_product.TabIndex = 2
        '
        'cboCategory
        '
        Me.cboCategory.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboCategory.ArrowColor = System.Drawing.Color.Black
        Me.cboCategory.BindedControl = Nothing
        Me.cboCategory.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.cboCategory.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboCategory.ColumnNum = 2
        Me.cboCategory.ColumnWidth = "121;0"
        Me.cboCategory.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboCategory.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboCategory.DisabledBackColor = System.Drawing.Color.White
        Me.cboCategory.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboCategory.DisabledForeColor = System.Drawing.Color.Black
        Me.cboCategory.DisplayMember = "Text"
        Me.cboCategory.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboCategory.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cboCategory.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboCategory.DropDownForeColor = System.Drawing.Color.Black
        Me.cboCategory.DropDownStyle = CustomComboBox.CustomDropDownStyle.Standard
        Me.cboCategory.DropDownWidth = 141
        Me.cboCategory.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCategory.GridLineColor = System.Drawing.Color.CornflowerBlue
        Me.cboCategory.GridLineHorizontal = False
        Me.cboCategory.GridLineVertical = False
        Me.cboCategory.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cboCategory.HighlightBorderOnMouseEvents = True
        Me.cboCategory.LoadingType = CustomComboBox.CaricamentoCombo.ComboBoxItem
        Me.cboCategory.Location = New System.Drawing.Point(431, 25)
        Me.cboCategory.ManagingFastMouseMoving = True
        Me.cboCategory.ManagingFastMouseMovingInterval = 30
        Me.cboCategory.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.NormalBorderColor = System.Drawing.Color.Black
        Me.cboCategory.SelectedItem = Nothing
        Me.cboCategory.SelectedValue = Nothing
        Me.cboCategory.Size = New System.Drawing.Size(239, 23)
        Me.cboCategory.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(17, 55)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(42, 16)
        Me.Label18.TabIndex = 135
        Me.Label18.Text = "Model"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboDevFor)
        Me.GroupBox2.Controls.Add(Me.LblDevfor)
        Me.GroupBox2.Controls.Add(Me.txt_ServerIP)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.cboDevStat)
        Me.GroupBox2.Controls.Add(Me.cboBaud)
        Me.GroupBox2.Controls.Add(Me.cboConnectionType)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtComPort)
        Me.GroupBox2.Controls.Add(Me.txtPortNum)
        Me.GroupBox2.Controls.Add(Me.txtPass)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtIp)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 207)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(697, 159)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Communication Information"
        '
        'cboDevFor
        '
        Me.cboDevFor.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboDevFor.ArrowColor = System.Drawing.Color.Black
        Me.cboDevFor.BindedControl = Nothing
        Me.cboDevFor.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.cboDevFor.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboDevFor.ColumnNum = 1
        Me.cboDevFor.ColumnWidth = "121"
        Me.cboDevFor.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboDevFor.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboDevFor.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboDevFor.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboDevFor.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboDevFor.DisplayMember = "Text"
        Me.cboDevFor.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboDevFor.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cboDevFor.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboDevFor.DropDownForeColor = System.Drawing.Color.Black
        Me.cboDevFor.DropDownStyle = CustomComboBox.CustomDropDownStyle.Standard
        Me.cboDevFor.DropDownWidth = 94
        Me.cboDevFor.GridLineColor = System.Drawing.Color.LightGray
        Me.cboDevFor.GridLineHorizontal = False
        Me.cboDevFor.GridLineVertical = False
        Me.cboDevFor.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cboDevFor.HighlightBorderOnMouseEvents = True
        Me.cboDevFor.LoadingType = CustomComboBox.CaricamentoCombo.ComboBoxItem
        Me.cboDevFor.Location = New System.Drawing.Point(119, 128)
        Me.cboDevFor.ManagingFastMouseMoving = True
        Me.cboDevFor.ManagingFastMouseMovingInterval = 30
        Me.cboDevFor.Name = "cboDevFor"
        Me.cboDevFor.NormalBorderColor = System.Drawing.Color.Black
        Me.cboDevFor.SelectedItem = Nothing
        Me.cboDevFor.SelectedValue = Nothing
        Me.cboDevFor.Size = New System.Drawing.Size(209, 23)
        Me.cboDevFor.TabIndex = 31
        Me.cboDevFor.Visible = False
        '
        'LblDevfor
        '
        Me.LblDevfor.AutoSize = True
        Me.LblDevfor.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDevfor.Location = New System.Drawing.Point(17, 129)
        Me.LblDevfor.Name = "LblDevfor"
        Me.LblDevfor.Size = New System.Drawing.Size(52, 16)
        Me.LblDevfor.TabIndex = 32
        Me.LblDevfor.Text = "Dev For"
        Me.LblDevfor.Visible = False
        '
        'txt_ServerIP
        '
        Me.txt_ServerIP.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KEEP_UPPER
        Me.txt_ServerIP.CustomInputTypeString = Nothing
        Me.txt_ServerIP.DisabledBackColor = System.Drawing.Color.White
        Me.txt_ServerIP.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_ServerIP.EnterFocusColor = System.Drawing.Color.White
        Me.txt_ServerIP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ServerIP.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.ALL
        Me.txt_ServerIP.IsValidated = False
        Me.txt_ServerIP.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_ServerIP.Location = New System.Drawing.Point(452, 75)
        Me.txt_ServerIP.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_ServerIP.MandatoryField = False
        Me.txt_ServerIP.MaxLength = 15
        Me.txt_ServerIP.Name = "txt_ServerIP"
        Me.txt_ServerIP.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_ServerIP.RegularExpression = Nothing
        Me.txt_ServerIP.RegularExpressionErrorMessage = Nothing
        Me.txt_ServerIP.ShowMessage = True
        Me.txt_ServerIP.Size = New System.Drawing.Size(218, 22)
        Me.txt_ServerIP.TabIndex = 6
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(355, 76)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(61, 16)
        Me.Label21.TabIndex = 28
        Me.Label21.Text = "Server IP"
        '
        'cboDevStat
        '
        Me.cboDevStat.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboDevStat.ArrowColor = System.Drawing.Color.Black
        Me.cboDevStat.BindedControl = Nothing
        Me.cboDevStat.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.cboDevStat.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboDevStat.ColumnNum = 1
        Me.cboDevStat.ColumnWidth = "121"
        Me.cboDevStat.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboDevStat.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboDevStat.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboDevStat.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboDevStat.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboDevStat.DisplayMember = "Text"
        Me.cboDevStat.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboDevStat.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cboDevStat.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboDevStat.DropDownForeColor = System.Drawing.Color.Black
        Me.cboDevStat.DropDownStyle = CustomComboBox.CustomDropDownStyle.Standard
        Me.cboDevStat.DropDownWidth = 141
        Me.cboDevStat.GridLineColor = System.Drawing.Color.LightGray
        Me.cboDevStat.GridLineHorizontal = False
        Me.cboDevStat.GridLineVertical = False
        Me.cboDevStat.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cboDevStat.HighlightBorderOnMouseEvents = True
        Me.cboDevStat.LoadingType = CustomComboBox.CaricamentoCombo.ComboBoxItem
        Me.cboDevStat.Location = New System.Drawing.Point(452, 100)
        Me.cboDevStat.ManagingFastMouseMoving = True
        Me.cboDevStat.ManagingFastMouseMovingInterval = 30
        Me.cboDevStat.Name = "cboDevStat"
        Me.cboDevStat.NormalBorderColor = System.Drawing.Color.Black
        Me.cboDevStat.SelectedItem = Nothing
        Me.cboDevStat.SelectedValue = Nothing
        Me.cboDevStat.Size = New System.Drawing.Size(218, 23)
        Me.cboDevStat.TabIndex = 7
        '
        'cboBaud
        '
        Me.cboBaud.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboBaud.ArrowColor = System.Drawing.Color.Black
        Me.cboBaud.BindedControl = Nothing
        Me.cboBaud.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.cboBaud.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboBaud.ColumnNum = 1
        Me.cboBaud.ColumnWidth = "121"
        Me.cboBaud.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboBaud.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboBaud.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboBaud.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboBaud.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboBaud.DisplayMember = "Text"
        Me.cboBaud.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboBaud.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cboBaud.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboBaud.DropDownForeColor = System.Drawing.Color.Black
        Me.cboBaud.DropDownStyle = CustomComboBox.CustomDropDownStyle.Standard
        Me.cboBaud.DropDownWidth = 141
        Me.cboBaud.GridLineColor = System.Drawing.Color.LightGray
        Me.cboBaud.GridLineHorizontal = False
        Me.cboBaud.GridLineVertical = False
        Me.cboBaud.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cboBaud.HighlightBorderOnMouseEvents = True
        Me.cboBaud.LoadingType = CustomComboBox.CaricamentoCombo.ComboBoxItem
        Me.cboBaud.Location = New System.Drawing.Point(452, 50)
        Me.cboBaud.ManagingFastMouseMoving = True
        Me.cboBaud.ManagingFastMouseMovingInterval = 30
        Me.cboBaud.Name = "cboBaud"
        Me.cboBaud.NormalBorderColor = System.Drawing.Color.Black
        Me.cboBaud.SelectedItem = Nothing
        Me.cboBaud.SelectedValue = Nothing
        Me.cboBaud.Size = New System.Drawing.Size(218, 23)
        Me.cboBaud.TabIndex = 5
        '
        'cboConnectionType
        '
        Me.cboConnectionType.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboConnectionType.ArrowColor = System.Drawing.Color.Black
        Me.cboConnectionType.BindedControl = Nothing
        Me.cboConnectionType.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.cboConnectionType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboConnectionType.ColumnNum = 1
        Me.cboConnectionType.ColumnWidth = "121"
        Me.cboConnectionType.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboConnectionType.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboConnectionType.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboConnectionType.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboConnectionType.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboConnectionType.DisplayMember = "Text"
        Me.cboConnectionType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboConnectionType.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cboConnectionType.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboConnectionType.DropDownForeColor = System.Drawing.Color.Black
        Me.cboConnectionType.DropDownStyle = CustomComboBox.CustomDropDownStyle.Standard
        Me.cboConnectionType.DropDownWidth = 141
        Me.cboConnectionType.GridLineColor = System.Drawing.Color.LightGray
        Me.cboConnectionType.GridLineHorizontal = False
        Me.cboConnectionType.GridLineVertical = False
        Me.cboConnectionType.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cboConnectionType.HighlightBorderOnMouseEvents = True
        Me.cboConnectionType.LoadingType = CustomComboBox.CaricamentoCombo.ComboBoxItem
        Me.cboConnectionType.Location = New System.Drawing.Point(119, 24)
        Me.cboConnectionType.ManagingFastMouseMoving = True
        Me.cboConnectionType.ManagingFastMouseMovingInterval = 30
        Me.cboConnectionType.Name = "cboConnectionType"
        Me.cboConnectionType.NormalBorderColor = System.Drawing.Color.Black
        Me.cboConnectionType.SelectedItem = Nothing
        Me.cboConnectionType.SelectedValue = Nothing
        Me.cboConnectionType.Size = New System.Drawing.Size(209, 23)
        Me.cboConnectionType.TabIndex = 0
        '
        'frmDevice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(709, 372)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frmDevice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create Device"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtPass As CustomTextBox.CustomTextBox
    Friend WithEvents txtIp As CustomTextBox.CustomTextBox
    Friend WithEvents txtName As CustomTextBox.CustomTextBox
    Friend WithEvents txtSortNm As CustomTextBox.CustomTextBox
    Friend WithEvents txtCode As CustomTextBox.CustomTextBox
    Friend WithEvents txtComPort As CustomTextBox.CustomTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtPortNum As CustomTextBox.CustomTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbo_product As CustomComboBox
    Friend WithEvents cboCategory As CustomComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cboDirection As CustomComboBox
    Friend WithEvents cboConnectionType As CustomComboBox
    Friend WithEvents cboBaud As CustomComboBox
    Friend WithEvents cboDevStat As CustomComboBox
    Friend WithEvents ddl_branch As CustomComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txt_ServerIP As CustomTextBox.CustomTextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtUniqueNo As CustomTextBox.CustomTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cboBrand As CustomComboBox
    Friend WithEvents lblBrand As System.Windows.Forms.Label
    Friend WithEvents cboDevFor As CustomComboBox
    Friend WithEvents LblDevfor As System.Windows.Forms.Label
    Friend WithEvents txtDevSno As CustomTextBox.CustomTextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
End Class
