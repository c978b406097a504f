<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPFSetting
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
		Me.txt_remarks = New CustomTextBox.CustomTextBox(Me.components)
		Me.lbl_remarks = New System.Windows.Forms.Label()
		Me.chk_isactive = New System.Windows.Forms.CheckBox()
		Me.chk_epfcalc = New System.Windows.Forms.CheckBox()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.dpl_ApplDate = New CustomDateTimePicker()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.ddl_ac22wages = New CustomComboBox()
		Me.ddl_ac2wages = New CustomComboBox()
		Me.ddl_ac21wages = New CustomComboBox()
		Me.ddl_frm12adata = New CustomComboBox()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.txt_minchrgac22 = New CustomTextBox.CustomTextBox(Me.components)
		Me.txt_minchrgac2 = New CustomTextBox.CustomTextBox(Me.components)
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.ddl_roundoff_type = New CustomComboBox()
		Me.lbl_roundoff = New System.Windows.Forms.Label()
		Me.lbl_acnt22wages = New System.Windows.Forms.Label()
		Me.lbl_acnt2wages = New System.Windows.Forms.Label()
		Me.lbl_acnt21wages = New System.Windows.Forms.Label()
		Me.txt_adminac22 = New CustomTextBox.CustomTextBox(Me.components)
		Me.txt_adminac2 = New CustomTextBox.CustomTextBox(Me.components)
		Me.lbl_admnac22 = New System.Windows.Forms.Label()
		Me.lbl_admnac2 = New System.Windows.Forms.Label()
		Me.txt_insurac21 = New CustomTextBox.CustomTextBox(Me.components)
		Me.lbl_insurac21 = New System.Windows.Forms.Label()
		Me.txt_pensac10 = New CustomTextBox.CustomTextBox(Me.components)
		Me.lbl_penac10 = New System.Windows.Forms.Label()
		Me.txt_emplrac1 = New CustomTextBox.CustomTextBox(Me.components)
		Me.txt_emplac1 = New CustomTextBox.CustomTextBox(Me.components)
		Me.lbl_emplrac1 = New System.Windows.Forms.Label()
		Me.lbl_emplac1 = New System.Windows.Forms.Label()
		Me.txt_emplrwages = New CustomTextBox.CustomTextBox(Me.components)
		Me.txt_emplwages = New CustomTextBox.CustomTextBox(Me.components)
		Me.Label1 = New System.Windows.Forms.Label()
		Me.lbl_emplwages = New System.Windows.Forms.Label()
		Me.txt_penswages = New CustomTextBox.CustomTextBox(Me.components)
		Me.lbl_penswages = New System.Windows.Forms.Label()
		Me.txt_pensamnt = New CustomTextBox.CustomTextBox(Me.components)
		Me.lbl_pensamt = New System.Windows.Forms.Label()
		Me.txt_pfoffcname = New CustomTextBox.CustomTextBox(Me.components)
		Me.lbl_pfoffcname = New System.Windows.Forms.Label()
		Me.txt_pfname = New CustomTextBox.CustomTextBox(Me.components)
		Me.Label9 = New System.Windows.Forms.Label()
		Me.lbl_pfname = New System.Windows.Forms.Label()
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
		Me.pnl_Header.Size = New System.Drawing.Size(690, 34)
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
		Me.btn_Exit.Location = New System.Drawing.Point(606, 1)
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
		Me.btn_Save.Location = New System.Drawing.Point(524, 1)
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
		Me.lbl_Header.Location = New System.Drawing.Point(1, 6)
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
		Me.GroupBox1.Controls.Add(Me.txt_remarks)
		Me.GroupBox1.Controls.Add(Me.lbl_remarks)
		Me.GroupBox1.Controls.Add(Me.chk_isactive)
		Me.GroupBox1.Controls.Add(Me.chk_epfcalc)
		Me.GroupBox1.Controls.Add(Me.Label14)
		Me.GroupBox1.Controls.Add(Me.Label13)
		Me.GroupBox1.Controls.Add(Me.Label12)
		Me.GroupBox1.Controls.Add(Me.Label11)
		Me.GroupBox1.Controls.Add(Me.Label10)
		Me.GroupBox1.Controls.Add(Me.Label8)
		Me.GroupBox1.Controls.Add(Me.Label7)
		Me.GroupBox1.Controls.Add(Me.dpl_ApplDate)
		Me.GroupBox1.Controls.Add(Me.Label6)
		Me.GroupBox1.Controls.Add(Me.ddl_ac22wages)
		Me.GroupBox1.Controls.Add(Me.ddl_ac2wages)
		Me.GroupBox1.Controls.Add(Me.ddl_ac21wages)
		Me.GroupBox1.Controls.Add(Me.ddl_frm12adata)
		Me.GroupBox1.Controls.Add(Me.Label5)
		Me.GroupBox1.Controls.Add(Me.txt_minchrgac22)
		Me.GroupBox1.Controls.Add(Me.txt_minchrgac2)
		Me.GroupBox1.Controls.Add(Me.Label3)
		Me.GroupBox1.Controls.Add(Me.Label2)
		Me.GroupBox1.Controls.Add(Me.ddl_roundoff_type)
		Me.GroupBox1.Controls.Add(Me.lbl_roundoff)
		Me.GroupBox1.Controls.Add(Me.lbl_acnt22wages)
		Me.GroupBox1.Controls.Add(Me.lbl_acnt2wages)
		Me.GroupBox1.Controls.Add(Me.lbl_acnt21wages)
		Me.GroupBox1.Controls.Add(Me.txt_adminac22)
		Me.GroupBox1.Controls.Add(Me.txt_adminac2)
		Me.GroupBox1.Controls.Add(Me.lbl_admnac22)
		Me.GroupBox1.Controls.Add(Me.lbl_admnac2)
		Me.GroupBox1.Controls.Add(Me.txt_insurac21)
		Me.GroupBox1.Controls.Add(Me.lbl_insurac21)
		Me.GroupBox1.Controls.Add(Me.txt_pensac10)
		Me.GroupBox1.Controls.Add(Me.lbl_penac10)
		Me.GroupBox1.Controls.Add(Me.txt_emplrac1)
		Me.GroupBox1.Controls.Add(Me.txt_emplac1)
		Me.GroupBox1.Controls.Add(Me.lbl_emplrac1)
		Me.GroupBox1.Controls.Add(Me.lbl_emplac1)
		Me.GroupBox1.Controls.Add(Me.txt_emplrwages)
		Me.GroupBox1.Controls.Add(Me.txt_emplwages)
		Me.GroupBox1.Controls.Add(Me.Label1)
		Me.GroupBox1.Controls.Add(Me.lbl_emplwages)
		Me.GroupBox1.Controls.Add(Me.txt_penswages)
		Me.GroupBox1.Controls.Add(Me.lbl_penswages)
		Me.GroupBox1.Controls.Add(Me.txt_pensamnt)
		Me.GroupBox1.Controls.Add(Me.lbl_pensamt)
		Me.GroupBox1.Controls.Add(Me.txt_pfoffcname)
		Me.GroupBox1.Controls.Add(Me.lbl_pfoffcname)
		Me.GroupBox1.Controls.Add(Me.txt_pfname)
		Me.GroupBox1.Controls.Add(Me.Label9)
		Me.GroupBox1.Controls.Add(Me.lbl_pfname)
		Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.GroupBox1.Location = New System.Drawing.Point(12, 39)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(665, 376)
		Me.GroupBox1.TabIndex = 0
		Me.GroupBox1.TabStop = False
		'
		'txt_remarks
		'
		Me.txt_remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
		Me.txt_remarks.CustomInputTypeString = Nothing
		Me.txt_remarks.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.txt_remarks.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.txt_remarks.EnterFocusColor = System.Drawing.Color.Empty
		Me.txt_remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_STRING_SPACE
		Me.txt_remarks.IsValidated = False
		Me.txt_remarks.LeaveFocusColor = System.Drawing.Color.Empty
		Me.txt_remarks.Location = New System.Drawing.Point(156, 308)
		Me.txt_remarks.MandatoryColor = System.Drawing.Color.Empty
		Me.txt_remarks.MandatoryField = False
		Me.txt_remarks.MaxLength = 200
		Me.txt_remarks.Name = "txt_remarks"
		Me.txt_remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
		Me.txt_remarks.RegularExpression = Nothing
		Me.txt_remarks.RegularExpressionErrorMessage = Nothing
		Me.txt_remarks.ShowMessage = True
		Me.txt_remarks.Size = New System.Drawing.Size(494, 22)
		Me.txt_remarks.TabIndex = 200
		'
		'lbl_remarks
		'
		Me.lbl_remarks.AutoSize = True
		Me.lbl_remarks.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_remarks.Location = New System.Drawing.Point(13, 314)
		Me.lbl_remarks.Name = "lbl_remarks"
		Me.lbl_remarks.Size = New System.Drawing.Size(52, 14)
		Me.lbl_remarks.TabIndex = 199
		Me.lbl_remarks.Text = "Remarks"
		'
		'chk_isactive
		'
		Me.chk_isactive.AutoSize = True
		Me.chk_isactive.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_isactive.Location = New System.Drawing.Point(248, 345)
		Me.chk_isactive.Name = "chk_isactive"
		Me.chk_isactive.Size = New System.Drawing.Size(73, 18)
		Me.chk_isactive.TabIndex = 198
		Me.chk_isactive.Text = "Is Active"
		Me.chk_isactive.UseVisualStyleBackColor = True
		'
		'chk_epfcalc
		'
		Me.chk_epfcalc.AutoSize = True
		Me.chk_epfcalc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_epfcalc.Location = New System.Drawing.Point(16, 345)
		Me.chk_epfcalc.Name = "chk_epfcalc"
		Me.chk_epfcalc.Size = New System.Drawing.Size(231, 18)
		Me.chk_epfcalc.TabIndex = 20
		Me.chk_epfcalc.Text = "Calculate EPF as per employee wages"
		Me.chk_epfcalc.UseVisualStyleBackColor = True
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.Location = New System.Drawing.Point(205, 83)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(31, 11)
		Me.Label14.TabIndex = 197
		Me.Label14.Text = "(max.)"
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.Location = New System.Drawing.Point(571, 190)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(19, 14)
		Me.Label13.TabIndex = 196
		Me.Label13.Text = "%"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.Location = New System.Drawing.Point(571, 164)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(19, 14)
		Me.Label12.TabIndex = 195
		Me.Label12.Text = "%"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.Location = New System.Drawing.Point(571, 134)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(19, 14)
		Me.Label11.TabIndex = 194
		Me.Label11.Text = "%"
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.Location = New System.Drawing.Point(204, 195)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(19, 14)
		Me.Label10.TabIndex = 193
		Me.Label10.Text = "%"
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.Location = New System.Drawing.Point(204, 137)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(19, 14)
		Me.Label8.TabIndex = 192
		Me.Label8.Text = "%"
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.Location = New System.Drawing.Point(203, 166)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(19, 14)
		Me.Label7.TabIndex = 191
		Me.Label7.Text = "%"
		'
		'dpl_ApplDate
		'
		Me.dpl_ApplDate.CustomFormat = "MMM/yyyy"
		Me.dpl_ApplDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.dpl_ApplDate.Location = New System.Drawing.Point(524, 22)
		Me.dpl_ApplDate.Name = "dpl_ApplDate"
		Me.dpl_ApplDate.Size = New System.Drawing.Size(93, 22)
		Me.dpl_ApplDate.TabIndex = 1
		Me.dpl_ApplDate.Value = New Date(2015, 3, 1, 0, 0, 0, 0)
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.Location = New System.Drawing.Point(381, 23)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(100, 14)
		Me.Label6.TabIndex = 189
		Me.Label6.Text = "Applicable Month"
		'
		'ddl_ac22wages
		'
		Me.ddl_ac22wages.ArrowBoxColor = System.Drawing.SystemColors.Control
		Me.ddl_ac22wages.ArrowColor = System.Drawing.Color.Black
		Me.ddl_ac22wages.BindedControl = Nothing
		Me.ddl_ac22wages.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
		Me.ddl_ac22wages.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
		Me.ddl_ac22wages.ColumnNum = 1
		Me.ddl_ac22wages.ColumnWidth = "121"
		Me.ddl_ac22wages.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
		Me.ddl_ac22wages.DisabledArrowColor = System.Drawing.Color.LightGray
		Me.ddl_ac22wages.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.ddl_ac22wages.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
		Me.ddl_ac22wages.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.ddl_ac22wages.DisplayMember = "Text"
		Me.ddl_ac22wages.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
		Me.ddl_ac22wages.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
		Me.ddl_ac22wages.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
		Me.ddl_ac22wages.DropDownForeColor = System.Drawing.Color.Black
		Me.ddl_ac22wages.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
		Me.ddl_ac22wages.DropDownWidth = 62
		Me.ddl_ac22wages.GridLineColor = System.Drawing.Color.LightGray
		Me.ddl_ac22wages.GridLineHorizontal = False
		Me.ddl_ac22wages.GridLineVertical = False
		Me.ddl_ac22wages.HighlightBorderColor = System.Drawing.Color.Blue
		Me.ddl_ac22wages.HighlightBorderOnMouseEvents = True
		Me.ddl_ac22wages.LoadingType = CustomComboBox.CaricamentoCombo.Manual
		Me.ddl_ac22wages.Location = New System.Drawing.Point(156, 251)
		Me.ddl_ac22wages.ManagingFastMouseMoving = True
		Me.ddl_ac22wages.ManagingFastMouseMovingInterval = 30
		Me.ddl_ac22wages.Name = "ddl_ac22wages"
		Me.ddl_ac22wages.NormalBorderColor = System.Drawing.Color.Black
		Me.ddl_ac22wages.SelectedItem = Nothing
		Me.ddl_ac22wages.SelectedValue = Nothing
		Me.ddl_ac22wages.Size = New System.Drawing.Size(72, 23)
		Me.ddl_ac22wages.TabIndex = 16
		'
		'ddl_ac2wages
		'
		Me.ddl_ac2wages.ArrowBoxColor = System.Drawing.SystemColors.Control
		Me.ddl_ac2wages.ArrowColor = System.Drawing.Color.Black
		Me.ddl_ac2wages.BindedControl = Nothing
		Me.ddl_ac2wages.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
		Me.ddl_ac2wages.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
		Me.ddl_ac2wages.ColumnNum = 1
		Me.ddl_ac2wages.ColumnWidth = "121"
		Me.ddl_ac2wages.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
		Me.ddl_ac2wages.DisabledArrowColor = System.Drawing.Color.LightGray
		Me.ddl_ac2wages.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.ddl_ac2wages.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
		Me.ddl_ac2wages.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.ddl_ac2wages.DisplayMember = "Text"
		Me.ddl_ac2wages.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
		Me.ddl_ac2wages.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
		Me.ddl_ac2wages.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
		Me.ddl_ac2wages.DropDownForeColor = System.Drawing.Color.Black
		Me.ddl_ac2wages.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
		Me.ddl_ac2wages.DropDownWidth = 109
		Me.ddl_ac2wages.GridLineColor = System.Drawing.Color.LightGray
		Me.ddl_ac2wages.GridLineHorizontal = False
		Me.ddl_ac2wages.GridLineVertical = False
		Me.ddl_ac2wages.HighlightBorderColor = System.Drawing.Color.Blue
		Me.ddl_ac2wages.HighlightBorderOnMouseEvents = True
		Me.ddl_ac2wages.LoadingType = CustomComboBox.CaricamentoCombo.Manual
		Me.ddl_ac2wages.Location = New System.Drawing.Point(524, 219)
		Me.ddl_ac2wages.ManagingFastMouseMoving = True
		Me.ddl_ac2wages.ManagingFastMouseMovingInterval = 30
		Me.ddl_ac2wages.Name = "ddl_ac2wages"
		Me.ddl_ac2wages.NormalBorderColor = System.Drawing.Color.Black
		Me.ddl_ac2wages.SelectedItem = Nothing
		Me.ddl_ac2wages.SelectedValue = Nothing
		Me.ddl_ac2wages.Size = New System.Drawing.Size(126, 23)
		Me.ddl_ac2wages.TabIndex = 15
		'
		'ddl_ac21wages
		'
		Me.ddl_ac21wages.ArrowBoxColor = System.Drawing.SystemColors.Control
		Me.ddl_ac21wages.ArrowColor = System.Drawing.Color.Black
		Me.ddl_ac21wages.BindedControl = Nothing
		Me.ddl_ac21wages.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
		Me.ddl_ac21wages.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
		Me.ddl_ac21wages.ColumnNum = 1
		Me.ddl_ac21wages.ColumnWidth = "121"
		Me.ddl_ac21wages.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
		Me.ddl_ac21wages.DisabledArrowColor = System.Drawing.Color.LightGray
		Me.ddl_ac21wages.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.ddl_ac21wages.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
		Me.ddl_ac21wages.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.ddl_ac21wages.DisplayMember = "Text"
		Me.ddl_ac21wages.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
		Me.ddl_ac21wages.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
		Me.ddl_ac21wages.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
		Me.ddl_ac21wages.DropDownForeColor = System.Drawing.Color.Black
		Me.ddl_ac21wages.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
		Me.ddl_ac21wages.DropDownWidth = 62
		Me.ddl_ac21wages.GridLineColor = System.Drawing.Color.LightGray
		Me.ddl_ac21wages.GridLineHorizontal = False
		Me.ddl_ac21wages.GridLineVertical = False
		Me.ddl_ac21wages.HighlightBorderColor = System.Drawing.Color.Blue
		Me.ddl_ac21wages.HighlightBorderOnMouseEvents = True
		Me.ddl_ac21wages.LoadingType = CustomComboBox.CaricamentoCombo.Manual
		Me.ddl_ac21wages.Location = New System.Drawing.Point(156, 221)
		Me.ddl_ac21wages.ManagingFastMouseMoving = True
		Me.ddl_ac21wages.ManagingFastMouseMovingInterval = 30
		Me.ddl_ac21wages.Name = "ddl_ac21wages"
		Me.ddl_ac21wages.NormalBorderColor = System.Drawing.Color.Black
		Me.ddl_ac21wages.SelectedItem = Nothing
		Me.ddl_ac21wages.SelectedValue = Nothing
		Me.ddl_ac21wages.Size = New System.Drawing.Size(72, 23)
		Me.ddl_ac21wages.TabIndex = 14
		'
		'ddl_frm12adata
		'
		Me.ddl_frm12adata.ArrowBoxColor = System.Drawing.SystemColors.Control
		Me.ddl_frm12adata.ArrowColor = System.Drawing.Color.Black
		Me.ddl_frm12adata.BindedControl = Nothing
		Me.ddl_frm12adata.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
		Me.ddl_frm12adata.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
		Me.ddl_frm12adata.ColumnNum = 1
		Me.ddl_frm12adata.ColumnWidth = "121"
		Me.ddl_frm12adata.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
		Me.ddl_frm12adata.DisabledArrowColor = System.Drawing.Color.LightGray
		Me.ddl_frm12adata.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.ddl_frm12adata.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
		Me.ddl_frm12adata.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.ddl_frm12adata.DisplayMember = "Text"
		Me.ddl_frm12adata.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
		Me.ddl_frm12adata.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
		Me.ddl_frm12adata.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
		Me.ddl_frm12adata.DropDownForeColor = System.Drawing.Color.Black
		Me.ddl_frm12adata.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
		Me.ddl_frm12adata.DropDownWidth = 92
		Me.ddl_frm12adata.GridLineColor = System.Drawing.Color.LightGray
		Me.ddl_frm12adata.GridLineHorizontal = False
		Me.ddl_frm12adata.GridLineVertical = False
		Me.ddl_frm12adata.HighlightBorderColor = System.Drawing.Color.Blue
		Me.ddl_frm12adata.HighlightBorderOnMouseEvents = True
		Me.ddl_frm12adata.LoadingType = CustomComboBox.CaricamentoCombo.Manual
		Me.ddl_frm12adata.Location = New System.Drawing.Point(525, 48)
		Me.ddl_frm12adata.ManagingFastMouseMoving = True
		Me.ddl_frm12adata.ManagingFastMouseMovingInterval = 30
		Me.ddl_frm12adata.Name = "ddl_frm12adata"
		Me.ddl_frm12adata.NormalBorderColor = System.Drawing.Color.Black
		Me.ddl_frm12adata.SelectedItem = Nothing
		Me.ddl_frm12adata.SelectedValue = Nothing
		Me.ddl_frm12adata.Size = New System.Drawing.Size(125, 23)
		Me.ddl_frm12adata.TabIndex = 3
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.Location = New System.Drawing.Point(383, 53)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(89, 14)
		Me.Label5.TabIndex = 184
		Me.Label5.Text = "Form 12A Data"
		'
		'txt_minchrgac22
		'
		Me.txt_minchrgac22.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
		Me.txt_minchrgac22.CustomInputTypeString = Nothing
		Me.txt_minchrgac22.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.txt_minchrgac22.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.txt_minchrgac22.EnterFocusColor = System.Drawing.Color.Empty
		Me.txt_minchrgac22.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_STRING
		Me.txt_minchrgac22.IsValidated = False
		Me.txt_minchrgac22.LeaveFocusColor = System.Drawing.Color.Empty
		Me.txt_minchrgac22.Location = New System.Drawing.Point(524, 280)
		Me.txt_minchrgac22.MandatoryColor = System.Drawing.Color.Empty
		Me.txt_minchrgac22.MandatoryField = False
		Me.txt_minchrgac22.MaxLength = 5
		Me.txt_minchrgac22.Name = "txt_minchrgac22"
		Me.txt_minchrgac22.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
		Me.txt_minchrgac22.RegularExpression = Nothing
		Me.txt_minchrgac22.RegularExpressionErrorMessage = Nothing
		Me.txt_minchrgac22.ShowMessage = True
		Me.txt_minchrgac22.Size = New System.Drawing.Size(45, 22)
		Me.txt_minchrgac22.TabIndex = 19
		'
		'txt_minchrgac2
		'
		Me.txt_minchrgac2.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
		Me.txt_minchrgac2.CustomInputTypeString = Nothing
		Me.txt_minchrgac2.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.txt_minchrgac2.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.txt_minchrgac2.EnterFocusColor = System.Drawing.Color.Empty
		Me.txt_minchrgac2.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_STRING
		Me.txt_minchrgac2.IsValidated = False
		Me.txt_minchrgac2.LeaveFocusColor = System.Drawing.Color.Empty
		Me.txt_minchrgac2.Location = New System.Drawing.Point(156, 280)
		Me.txt_minchrgac2.MandatoryColor = System.Drawing.Color.Empty
		Me.txt_minchrgac2.MandatoryField = False
		Me.txt_minchrgac2.MaxLength = 5
		Me.txt_minchrgac2.Name = "txt_minchrgac2"
		Me.txt_minchrgac2.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
		Me.txt_minchrgac2.RegularExpression = Nothing
		Me.txt_minchrgac2.RegularExpressionErrorMessage = Nothing
		Me.txt_minchrgac2.ShowMessage = True
		Me.txt_minchrgac2.Size = New System.Drawing.Size(45, 22)
		Me.txt_minchrgac2.TabIndex = 18
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.Location = New System.Drawing.Point(383, 282)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(118, 14)
		Me.Label3.TabIndex = 181
		Me.Label3.Text = "Min. Charges A/C-22"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(13, 283)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(111, 14)
		Me.Label2.TabIndex = 180
		Me.Label2.Text = "Min. Charges A/C-2"
		'
		'ddl_roundoff_type
		'
		Me.ddl_roundoff_type.ArrowBoxColor = System.Drawing.SystemColors.Control
		Me.ddl_roundoff_type.ArrowColor = System.Drawing.Color.Black
		Me.ddl_roundoff_type.BindedControl = Nothing
		Me.ddl_roundoff_type.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
		Me.ddl_roundoff_type.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
		Me.ddl_roundoff_type.ColumnNum = 1
		Me.ddl_roundoff_type.ColumnWidth = "121"
		Me.ddl_roundoff_type.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
		Me.ddl_roundoff_type.DisabledArrowColor = System.Drawing.Color.LightGray
		Me.ddl_roundoff_type.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.ddl_roundoff_type.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
		Me.ddl_roundoff_type.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.ddl_roundoff_type.DisplayMember = "Text"
		Me.ddl_roundoff_type.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
		Me.ddl_roundoff_type.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
		Me.ddl_roundoff_type.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
		Me.ddl_roundoff_type.DropDownForeColor = System.Drawing.Color.Black
		Me.ddl_roundoff_type.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
		Me.ddl_roundoff_type.DropDownWidth = 77
		Me.ddl_roundoff_type.GridLineColor = System.Drawing.Color.LightGray
		Me.ddl_roundoff_type.GridLineHorizontal = False
		Me.ddl_roundoff_type.GridLineVertical = False
		Me.ddl_roundoff_type.HighlightBorderColor = System.Drawing.Color.Blue
		Me.ddl_roundoff_type.HighlightBorderOnMouseEvents = True
		Me.ddl_roundoff_type.LoadingType = CustomComboBox.CaricamentoCombo.Manual
		Me.ddl_roundoff_type.Location = New System.Drawing.Point(524, 250)
		Me.ddl_roundoff_type.ManagingFastMouseMoving = True
		Me.ddl_roundoff_type.ManagingFastMouseMovingInterval = 30
		Me.ddl_roundoff_type.Name = "ddl_roundoff_type"
		Me.ddl_roundoff_type.NormalBorderColor = System.Drawing.Color.Black
		Me.ddl_roundoff_type.SelectedItem = Nothing
		Me.ddl_roundoff_type.SelectedValue = Nothing
		Me.ddl_roundoff_type.Size = New System.Drawing.Size(89, 23)
		Me.ddl_roundoff_type.TabIndex = 17
		'
		'lbl_roundoff
		'
		Me.lbl_roundoff.AutoSize = True
		Me.lbl_roundoff.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_roundoff.Location = New System.Drawing.Point(382, 254)
		Me.lbl_roundoff.Name = "lbl_roundoff"
		Me.lbl_roundoff.Size = New System.Drawing.Size(128, 14)
		Me.lbl_roundoff.TabIndex = 178
		Me.lbl_roundoff.Text = "Round Off PF Amount"
		'
		'lbl_acnt22wages
		'
		Me.lbl_acnt22wages.AutoSize = True
		Me.lbl_acnt22wages.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_acnt22wages.Location = New System.Drawing.Point(13, 255)
		Me.lbl_acnt22wages.Name = "lbl_acnt22wages"
		Me.lbl_acnt22wages.Size = New System.Drawing.Size(86, 14)
		Me.lbl_acnt22wages.TabIndex = 177
		Me.lbl_acnt22wages.Text = "A/C-22 Wages"
		'
		'lbl_acnt2wages
		'
		Me.lbl_acnt2wages.AutoSize = True
		Me.lbl_acnt2wages.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_acnt2wages.Location = New System.Drawing.Point(382, 224)
		Me.lbl_acnt2wages.Name = "lbl_acnt2wages"
		Me.lbl_acnt2wages.Size = New System.Drawing.Size(79, 14)
		Me.lbl_acnt2wages.TabIndex = 176
		Me.lbl_acnt2wages.Text = "A/C-2 Wages"
		'
		'lbl_acnt21wages
		'
		Me.lbl_acnt21wages.AutoSize = True
		Me.lbl_acnt21wages.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_acnt21wages.Location = New System.Drawing.Point(13, 225)
		Me.lbl_acnt21wages.Name = "lbl_acnt21wages"
		Me.lbl_acnt21wages.Size = New System.Drawing.Size(86, 14)
		Me.lbl_acnt21wages.TabIndex = 175
		Me.lbl_acnt21wages.Text = "A/C-21 Wages"
		'
		'txt_adminac22
		'
		Me.txt_adminac22.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
		Me.txt_adminac22.CustomInputTypeString = Nothing
		Me.txt_adminac22.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.txt_adminac22.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.txt_adminac22.EnterFocusColor = System.Drawing.Color.Empty
		Me.txt_adminac22.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_STRING_SPACE
		Me.txt_adminac22.IsValidated = False
		Me.txt_adminac22.LeaveFocusColor = System.Drawing.Color.Empty
		Me.txt_adminac22.Location = New System.Drawing.Point(525, 187)
		Me.txt_adminac22.MandatoryColor = System.Drawing.Color.Empty
		Me.txt_adminac22.MandatoryField = False
		Me.txt_adminac22.MaxLength = 5
		Me.txt_adminac22.Name = "txt_adminac22"
		Me.txt_adminac22.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
		Me.txt_adminac22.RegularExpression = Nothing
		Me.txt_adminac22.RegularExpressionErrorMessage = Nothing
		Me.txt_adminac22.ShowMessage = True
		Me.txt_adminac22.Size = New System.Drawing.Size(45, 22)
		Me.txt_adminac22.TabIndex = 13
		Me.txt_adminac22.Text = "0.01"
		Me.txt_adminac22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txt_adminac2
		'
		Me.txt_adminac2.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
		Me.txt_adminac2.CustomInputTypeString = Nothing
		Me.txt_adminac2.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.txt_adminac2.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.txt_adminac2.EnterFocusColor = System.Drawing.Color.Empty
		Me.txt_adminac2.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_STRING_SPACE
		Me.txt_adminac2.IsValidated = False
		Me.txt_adminac2.LeaveFocusColor = System.Drawing.Color.Empty
		Me.txt_adminac2.Location = New System.Drawing.Point(157, 193)
		Me.txt_adminac2.MandatoryColor = System.Drawing.Color.Empty
		Me.txt_adminac2.MandatoryField = False
		Me.txt_adminac2.MaxLength = 5
		Me.txt_adminac2.Name = "txt_adminac2"
		Me.txt_adminac2.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
		Me.txt_adminac2.RegularExpression = Nothing
		Me.txt_adminac2.RegularExpressionErrorMessage = Nothing
		Me.txt_adminac2.ShowMessage = True
		Me.txt_adminac2.Size = New System.Drawing.Size(45, 22)
		Me.txt_adminac2.TabIndex = 12
		Me.txt_adminac2.Text = "1.10"
		Me.txt_adminac2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lbl_admnac22
		'
		Me.lbl_admnac22.AutoSize = True
		Me.lbl_admnac22.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_admnac22.Location = New System.Drawing.Point(382, 191)
		Me.lbl_admnac22.Name = "lbl_admnac22"
		Me.lbl_admnac22.Size = New System.Drawing.Size(140, 14)
		Me.lbl_admnac22.TabIndex = 172
		Me.lbl_admnac22.Text = "Admin. Charges(A/C-22)"
		'
		'lbl_admnac2
		'
		Me.lbl_admnac2.AutoSize = True
		Me.lbl_admnac2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_admnac2.Location = New System.Drawing.Point(13, 196)
		Me.lbl_admnac2.Name = "lbl_admnac2"
		Me.lbl_admnac2.Size = New System.Drawing.Size(133, 14)
		Me.lbl_admnac2.TabIndex = 171
		Me.lbl_admnac2.Text = "Admin. Charges(A/C-2)"
		'
		'txt_insurac21
		'
		Me.txt_insurac21.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
		Me.txt_insurac21.CustomInputTypeString = Nothing
		Me.txt_insurac21.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.txt_insurac21.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.txt_insurac21.EnterFocusColor = System.Drawing.Color.Empty
		Me.txt_insurac21.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_STRING_SPACE
		Me.txt_insurac21.IsValidated = False
		Me.txt_insurac21.LeaveFocusColor = System.Drawing.Color.Empty
		Me.txt_insurac21.Location = New System.Drawing.Point(524, 160)
		Me.txt_insurac21.MandatoryColor = System.Drawing.Color.Empty
		Me.txt_insurac21.MandatoryField = False
		Me.txt_insurac21.MaxLength = 5
		Me.txt_insurac21.Name = "txt_insurac21"
		Me.txt_insurac21.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
		Me.txt_insurac21.RegularExpression = Nothing
		Me.txt_insurac21.RegularExpressionErrorMessage = Nothing
		Me.txt_insurac21.ShowMessage = True
		Me.txt_insurac21.Size = New System.Drawing.Size(45, 22)
		Me.txt_insurac21.TabIndex = 11
		Me.txt_insurac21.Text = "0.50"
		Me.txt_insurac21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lbl_insurac21
		'
		Me.lbl_insurac21.AutoSize = True
		Me.lbl_insurac21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_insurac21.Location = New System.Drawing.Point(383, 164)
		Me.lbl_insurac21.Name = "lbl_insurac21"
		Me.lbl_insurac21.Size = New System.Drawing.Size(108, 14)
		Me.lbl_insurac21.TabIndex = 169
		Me.lbl_insurac21.Text = "Insurance(A/C-21)"
		'
		'txt_pensac10
		'
		Me.txt_pensac10.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
		Me.txt_pensac10.CustomInputTypeString = Nothing
		Me.txt_pensac10.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.txt_pensac10.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.txt_pensac10.EnterFocusColor = System.Drawing.Color.Empty
		Me.txt_pensac10.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_STRING_SPACE
		Me.txt_pensac10.IsValidated = False
		Me.txt_pensac10.LeaveFocusColor = System.Drawing.Color.Empty
		Me.txt_pensac10.Location = New System.Drawing.Point(156, 164)
		Me.txt_pensac10.MandatoryColor = System.Drawing.Color.Empty
		Me.txt_pensac10.MandatoryField = False
		Me.txt_pensac10.MaxLength = 5
		Me.txt_pensac10.Name = "txt_pensac10"
		Me.txt_pensac10.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
		Me.txt_pensac10.RegularExpression = Nothing
		Me.txt_pensac10.RegularExpressionErrorMessage = Nothing
		Me.txt_pensac10.ShowMessage = True
		Me.txt_pensac10.Size = New System.Drawing.Size(45, 22)
		Me.txt_pensac10.TabIndex = 10
		Me.txt_pensac10.Text = "8.33"
		Me.txt_pensac10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lbl_penac10
		'
		Me.lbl_penac10.AutoSize = True
		Me.lbl_penac10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_penac10.Location = New System.Drawing.Point(13, 168)
		Me.lbl_penac10.Name = "lbl_penac10"
		Me.lbl_penac10.Size = New System.Drawing.Size(97, 14)
		Me.lbl_penac10.TabIndex = 167
		Me.lbl_penac10.Text = "Pension(A/C-10)"
		'
		'txt_emplrac1
		'
		Me.txt_emplrac1.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
		Me.txt_emplrac1.CustomInputTypeString = Nothing
		Me.txt_emplrac1.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.txt_emplrac1.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.txt_emplrac1.EnterFocusColor = System.Drawing.Color.Empty
		Me.txt_emplrac1.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_STRING_SPACE
		Me.txt_emplrac1.IsValidated = False
		Me.txt_emplrac1.LeaveFocusColor = System.Drawing.Color.Empty
		Me.txt_emplrac1.Location = New System.Drawing.Point(524, 131)
		Me.txt_emplrac1.MandatoryColor = System.Drawing.Color.Empty
		Me.txt_emplrac1.MandatoryField = False
		Me.txt_emplrac1.MaxLength = 5
		Me.txt_emplrac1.Name = "txt_emplrac1"
		Me.txt_emplrac1.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
		Me.txt_emplrac1.RegularExpression = Nothing
		Me.txt_emplrac1.RegularExpressionErrorMessage = Nothing
		Me.txt_emplrac1.ShowMessage = True
		Me.txt_emplrac1.Size = New System.Drawing.Size(45, 22)
		Me.txt_emplrac1.TabIndex = 9
		Me.txt_emplrac1.Text = "3.67"
		Me.txt_emplrac1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txt_emplac1
		'
		Me.txt_emplac1.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
		Me.txt_emplac1.CustomInputTypeString = Nothing
		Me.txt_emplac1.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.txt_emplac1.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.txt_emplac1.EnterFocusColor = System.Drawing.Color.Empty
		Me.txt_emplac1.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_STRING_SPACE
		Me.txt_emplac1.IsValidated = False
		Me.txt_emplac1.LeaveFocusColor = System.Drawing.Color.Empty
		Me.txt_emplac1.Location = New System.Drawing.Point(156, 135)
		Me.txt_emplac1.MandatoryColor = System.Drawing.Color.Empty
		Me.txt_emplac1.MandatoryField = False
		Me.txt_emplac1.MaxLength = 5
		Me.txt_emplac1.Name = "txt_emplac1"
		Me.txt_emplac1.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
		Me.txt_emplac1.RegularExpression = Nothing
		Me.txt_emplac1.RegularExpressionErrorMessage = Nothing
		Me.txt_emplac1.ShowMessage = True
		Me.txt_emplac1.Size = New System.Drawing.Size(45, 22)
		Me.txt_emplac1.TabIndex = 8
		Me.txt_emplac1.Text = "12"
		Me.txt_emplac1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lbl_emplrac1
		'
		Me.lbl_emplrac1.AutoSize = True
		Me.lbl_emplrac1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_emplrac1.Location = New System.Drawing.Point(383, 136)
		Me.lbl_emplrac1.Name = "lbl_emplrac1"
		Me.lbl_emplrac1.Size = New System.Drawing.Size(136, 14)
		Me.lbl_emplrac1.TabIndex = 164
		Me.lbl_emplrac1.Text = "Employer Contr.(A/C-1)"
		'
		'lbl_emplac1
		'
		Me.lbl_emplac1.AutoSize = True
		Me.lbl_emplac1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_emplac1.Location = New System.Drawing.Point(13, 138)
		Me.lbl_emplac1.Name = "lbl_emplac1"
		Me.lbl_emplac1.Size = New System.Drawing.Size(139, 14)
		Me.lbl_emplac1.TabIndex = 163
		Me.lbl_emplac1.Text = "Employee Contr.(A/C-1)"
		'
		'txt_emplrwages
		'
		Me.txt_emplrwages.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
		Me.txt_emplrwages.CustomInputTypeString = Nothing
		Me.txt_emplrwages.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.txt_emplrwages.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.txt_emplrwages.EnterFocusColor = System.Drawing.Color.Empty
		Me.txt_emplrwages.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_STRING
		Me.txt_emplrwages.IsValidated = False
		Me.txt_emplrwages.LeaveFocusColor = System.Drawing.Color.Empty
		Me.txt_emplrwages.Location = New System.Drawing.Point(524, 104)
		Me.txt_emplrwages.MandatoryColor = System.Drawing.Color.Empty
		Me.txt_emplrwages.MandatoryField = False
		Me.txt_emplrwages.MaxLength = 8
		Me.txt_emplrwages.Name = "txt_emplrwages"
		Me.txt_emplrwages.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
		Me.txt_emplrwages.RegularExpression = Nothing
		Me.txt_emplrwages.RegularExpressionErrorMessage = Nothing
		Me.txt_emplrwages.ShowMessage = True
		Me.txt_emplrwages.Size = New System.Drawing.Size(69, 22)
		Me.txt_emplrwages.TabIndex = 7
		Me.txt_emplrwages.Text = "15000"
		Me.txt_emplrwages.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txt_emplwages
		'
		Me.txt_emplwages.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
		Me.txt_emplwages.CustomInputTypeString = Nothing
		Me.txt_emplwages.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.txt_emplwages.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.txt_emplwages.EnterFocusColor = System.Drawing.Color.Empty
		Me.txt_emplwages.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_STRING
		Me.txt_emplwages.IsValidated = False
		Me.txt_emplwages.LeaveFocusColor = System.Drawing.Color.Empty
		Me.txt_emplwages.Location = New System.Drawing.Point(156, 107)
		Me.txt_emplwages.MandatoryColor = System.Drawing.Color.Empty
		Me.txt_emplwages.MandatoryField = False
		Me.txt_emplwages.MaxLength = 8
		Me.txt_emplwages.Name = "txt_emplwages"
		Me.txt_emplwages.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
		Me.txt_emplwages.RegularExpression = Nothing
		Me.txt_emplwages.RegularExpressionErrorMessage = Nothing
		Me.txt_emplwages.ShowMessage = True
		Me.txt_emplwages.Size = New System.Drawing.Size(68, 22)
		Me.txt_emplwages.TabIndex = 6
		Me.txt_emplwages.Text = "15000"
		Me.txt_emplwages.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(382, 110)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(98, 14)
		Me.Label1.TabIndex = 160
		Me.Label1.Text = "Employer Wages"
		'
		'lbl_emplwages
		'
		Me.lbl_emplwages.AutoSize = True
		Me.lbl_emplwages.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_emplwages.Location = New System.Drawing.Point(13, 110)
		Me.lbl_emplwages.Name = "lbl_emplwages"
		Me.lbl_emplwages.Size = New System.Drawing.Size(101, 14)
		Me.lbl_emplwages.TabIndex = 159
		Me.lbl_emplwages.Text = "Employee Wages"
		'
		'txt_penswages
		'
		Me.txt_penswages.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
		Me.txt_penswages.CustomInputTypeString = Nothing
		Me.txt_penswages.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.txt_penswages.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.txt_penswages.EnterFocusColor = System.Drawing.Color.Empty
		Me.txt_penswages.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_STRING
		Me.txt_penswages.IsValidated = False
		Me.txt_penswages.LeaveFocusColor = System.Drawing.Color.Empty
		Me.txt_penswages.Location = New System.Drawing.Point(524, 78)
		Me.txt_penswages.MandatoryColor = System.Drawing.Color.Empty
		Me.txt_penswages.MandatoryField = False
		Me.txt_penswages.MaxLength = 8
		Me.txt_penswages.Name = "txt_penswages"
		Me.txt_penswages.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
		Me.txt_penswages.RegularExpression = Nothing
		Me.txt_penswages.RegularExpressionErrorMessage = Nothing
		Me.txt_penswages.ShowMessage = True
		Me.txt_penswages.Size = New System.Drawing.Size(69, 22)
		Me.txt_penswages.TabIndex = 5
		Me.txt_penswages.Text = "15000"
		Me.txt_penswages.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lbl_penswages
		'
		Me.lbl_penswages.AutoSize = True
		Me.lbl_penswages.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_penswages.Location = New System.Drawing.Point(382, 81)
		Me.lbl_penswages.Name = "lbl_penswages"
		Me.lbl_penswages.Size = New System.Drawing.Size(90, 14)
		Me.lbl_penswages.TabIndex = 157
		Me.lbl_penswages.Text = "Pension Wages"
		'
		'txt_pensamnt
		'
		Me.txt_pensamnt.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
		Me.txt_pensamnt.CustomInputTypeString = Nothing
		Me.txt_pensamnt.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.txt_pensamnt.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.txt_pensamnt.EnterFocusColor = System.Drawing.Color.Empty
		Me.txt_pensamnt.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_STRING
		Me.txt_pensamnt.IsValidated = False
		Me.txt_pensamnt.LeaveFocusColor = System.Drawing.Color.Empty
		Me.txt_pensamnt.Location = New System.Drawing.Point(156, 79)
		Me.txt_pensamnt.MandatoryColor = System.Drawing.Color.Empty
		Me.txt_pensamnt.MandatoryField = False
		Me.txt_pensamnt.MaxLength = 5
		Me.txt_pensamnt.Name = "txt_pensamnt"
		Me.txt_pensamnt.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
		Me.txt_pensamnt.RegularExpression = Nothing
		Me.txt_pensamnt.RegularExpressionErrorMessage = Nothing
		Me.txt_pensamnt.ShowMessage = True
		Me.txt_pensamnt.Size = New System.Drawing.Size(45, 22)
		Me.txt_pensamnt.TabIndex = 4
		Me.txt_pensamnt.Text = "541"
		Me.txt_pensamnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lbl_pensamt
		'
		Me.lbl_pensamt.AutoSize = True
		Me.lbl_pensamt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_pensamt.Location = New System.Drawing.Point(13, 83)
		Me.lbl_pensamt.Name = "lbl_pensamt"
		Me.lbl_pensamt.Size = New System.Drawing.Size(97, 14)
		Me.lbl_pensamt.TabIndex = 155
		Me.lbl_pensamt.Text = "Pension Amount"
		'
		'txt_pfoffcname
		'
		Me.txt_pfoffcname.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
		Me.txt_pfoffcname.CustomInputTypeString = Nothing
		Me.txt_pfoffcname.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.txt_pfoffcname.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.txt_pfoffcname.EnterFocusColor = System.Drawing.Color.Empty
		Me.txt_pfoffcname.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_STRING_SPACE
		Me.txt_pfoffcname.IsValidated = False
		Me.txt_pfoffcname.LeaveFocusColor = System.Drawing.Color.Empty
		Me.txt_pfoffcname.Location = New System.Drawing.Point(156, 51)
		Me.txt_pfoffcname.MandatoryColor = System.Drawing.Color.Empty
		Me.txt_pfoffcname.MandatoryField = False
		Me.txt_pfoffcname.MaxLength = 200
		Me.txt_pfoffcname.Name = "txt_pfoffcname"
		Me.txt_pfoffcname.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
		Me.txt_pfoffcname.RegularExpression = Nothing
		Me.txt_pfoffcname.RegularExpressionErrorMessage = Nothing
		Me.txt_pfoffcname.ShowMessage = True
		Me.txt_pfoffcname.Size = New System.Drawing.Size(158, 22)
		Me.txt_pfoffcname.TabIndex = 2
		'
		'lbl_pfoffcname
		'
		Me.lbl_pfoffcname.AutoSize = True
		Me.lbl_pfoffcname.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_pfoffcname.Location = New System.Drawing.Point(13, 54)
		Me.lbl_pfoffcname.Name = "lbl_pfoffcname"
		Me.lbl_pfoffcname.Size = New System.Drawing.Size(56, 14)
		Me.lbl_pfoffcname.TabIndex = 153
		Me.lbl_pfoffcname.Text = "PF Office"
		'
		'txt_pfname
		'
		Me.txt_pfname.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
		Me.txt_pfname.CustomInputTypeString = Nothing
		Me.txt_pfname.DisabledBackColor = System.Drawing.SystemColors.Control
		Me.txt_pfname.DisabledForeColor = System.Drawing.SystemColors.GrayText
		Me.txt_pfname.EnterFocusColor = System.Drawing.Color.Empty
		Me.txt_pfname.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_STRING_SPACE
		Me.txt_pfname.IsValidated = False
		Me.txt_pfname.LeaveFocusColor = System.Drawing.Color.Empty
		Me.txt_pfname.Location = New System.Drawing.Point(156, 22)
		Me.txt_pfname.MandatoryColor = System.Drawing.Color.Empty
		Me.txt_pfname.MandatoryField = False
		Me.txt_pfname.MaxLength = 50
		Me.txt_pfname.Name = "txt_pfname"
		Me.txt_pfname.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_DEFAULT
		Me.txt_pfname.RegularExpression = Nothing
		Me.txt_pfname.RegularExpressionErrorMessage = Nothing
		Me.txt_pfname.ShowMessage = True
		Me.txt_pfname.Size = New System.Drawing.Size(158, 22)
		Me.txt_pfname.TabIndex = 0
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.Color.Red
		Me.Label9.Location = New System.Drawing.Point(138, 25)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(15, 14)
		Me.Label9.TabIndex = 152
		Me.Label9.Text = "*"
		'
		'lbl_pfname
		'
		Me.lbl_pfname.AutoSize = True
		Me.lbl_pfname.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_pfname.Location = New System.Drawing.Point(13, 24)
		Me.lbl_pfname.Name = "lbl_pfname"
		Me.lbl_pfname.Size = New System.Drawing.Size(75, 14)
		Me.lbl_pfname.TabIndex = 151
		Me.lbl_pfname.Text = "Setup Name"
		'
		'frmPFSetting
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(690, 427)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.pnl_Header)
		Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.Name = "frmPFSetting"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "frm_PfSetting"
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
	Friend WithEvents chk_epfcalc As System.Windows.Forms.CheckBox
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents dpl_ApplDate As System.Windows.Forms.DateTimePicker
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents ddl_ac22wages As CustomComboBox
	Friend WithEvents ddl_ac2wages As CustomComboBox
	Friend WithEvents ddl_ac21wages As CustomComboBox
	Friend WithEvents ddl_frm12adata As CustomComboBox
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents txt_minchrgac22 As CustomTextBox.CustomTextBox
	Friend WithEvents txt_minchrgac2 As CustomTextBox.CustomTextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents ddl_roundoff_type As CustomComboBox
	Friend WithEvents lbl_roundoff As System.Windows.Forms.Label
	Friend WithEvents lbl_acnt22wages As System.Windows.Forms.Label
	Friend WithEvents lbl_acnt2wages As System.Windows.Forms.Label
	Friend WithEvents lbl_acnt21wages As System.Windows.Forms.Label
	Friend WithEvents txt_adminac22 As CustomTextBox.CustomTextBox
	Friend WithEvents txt_adminac2 As CustomTextBox.CustomTextBox
	Friend WithEvents lbl_admnac22 As System.Windows.Forms.Label
	Friend WithEvents lbl_admnac2 As System.Windows.Forms.Label
	Friend WithEvents txt_insurac21 As CustomTextBox.CustomTextBox
	Friend WithEvents lbl_insurac21 As System.Windows.Forms.Label
	Friend WithEvents txt_pensac10 As CustomTextBox.CustomTextBox
	Friend WithEvents lbl_penac10 As System.Windows.Forms.Label
	Friend WithEvents txt_emplrac1 As CustomTextBox.CustomTextBox
	Friend WithEvents txt_emplac1 As CustomTextBox.CustomTextBox
	Friend WithEvents lbl_emplrac1 As System.Windows.Forms.Label
	Friend WithEvents lbl_emplac1 As System.Windows.Forms.Label
	Friend WithEvents txt_emplrwages As CustomTextBox.CustomTextBox
	Friend WithEvents txt_emplwages As CustomTextBox.CustomTextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents lbl_emplwages As System.Windows.Forms.Label
	Friend WithEvents txt_penswages As CustomTextBox.CustomTextBox
	Friend WithEvents lbl_penswages As System.Windows.Forms.Label
	Friend WithEvents txt_pensamnt As CustomTextBox.CustomTextBox
	Friend WithEvents lbl_pensamt As System.Windows.Forms.Label
	Friend WithEvents txt_pfoffcname As CustomTextBox.CustomTextBox
	Friend WithEvents lbl_pfoffcname As System.Windows.Forms.Label
	Friend WithEvents txt_pfname As CustomTextBox.CustomTextBox
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents lbl_pfname As System.Windows.Forms.Label
	Friend WithEvents chk_isactive As System.Windows.Forms.CheckBox
	Friend WithEvents lbl_remarks As System.Windows.Forms.Label
	Friend WithEvents txt_remarks As CustomTextBox.CustomTextBox
End Class
