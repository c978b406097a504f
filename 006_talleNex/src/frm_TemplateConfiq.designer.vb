<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_TemplateConfiq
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_TemplateConfiq))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.rtxtTemplate = New System.Windows.Forms.RichTextBox()
        Me.rtxtTemplateView = New System.Windows.Forms.RichTextBox()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_Sname = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_name = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_remark = New CustomTextBox.CustomTextBox(Me.components)
        Me.btn_tmView = New System.Windows.Forms.Button()
        Me.cbo_ProcessName = New CustomComboBox()
        Me.cbo_ProcessTag = New CustomComboBox()
        Me.cbo_tempType = New CustomComboBox()
        Me.dgv_Fields = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_Fields, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnl_Header.Size = New System.Drawing.Size(900, 34)
        Me.pnl_Header.TabIndex = 16
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 6)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(252, 19)
        Me.lbl_Header.TabIndex = 7
        Me.lbl_Header.Text = "Email/SMS Tempate Configuration"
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
        Me.btn_Exit.Location = New System.Drawing.Point(816, 1)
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
        Me.btn_Save.Location = New System.Drawing.Point(734, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'rtxtTemplate
        '
        Me.rtxtTemplate.Location = New System.Drawing.Point(1, 146)
        Me.rtxtTemplate.MaxLength = 1000
        Me.rtxtTemplate.Name = "rtxtTemplate"
        Me.rtxtTemplate.ReadOnly = True
        Me.rtxtTemplate.Size = New System.Drawing.Size(620, 143)
        Me.rtxtTemplate.TabIndex = 13
        Me.rtxtTemplate.Text = ""
        '
        'rtxtTemplateView
        '
        Me.rtxtTemplateView.Enabled = False
        Me.rtxtTemplateView.Location = New System.Drawing.Point(1, 328)
        Me.rtxtTemplateView.MaxLength = 1000
        Me.rtxtTemplateView.Name = "rtxtTemplateView"
        Me.rtxtTemplateView.Size = New System.Drawing.Size(620, 143)
        Me.rtxtTemplateView.TabIndex = 16
        Me.rtxtTemplateView.Text = ""
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblNote.Location = New System.Drawing.Point(4, 127)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(188, 14)
        Me.lblNote.TabIndex = 33
        Me.lblNote.Text = "Mail Template ( 1000 Character )"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(628, 127)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 14)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "Select Field"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 14)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "Process"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(299, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 14)
        Me.Label2.TabIndex = 70
        Me.Label2.Text = "Template For"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(612, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 14)
        Me.Label4.TabIndex = 72
        Me.Label4.Text = "Process For"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(5, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 14)
        Me.Label7.TabIndex = 76
        Me.Label7.Text = "Name"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(304, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 14)
        Me.Label8.TabIndex = 77
        Me.Label8.Text = "Short Name"
        '
        'txt_Sname
        '
        Me.txt_Sname.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_Sname.CustomInputTypeString = Nothing
        Me.txt_Sname.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Sname.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_Sname.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Sname.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.UPPERCASECHARACTERS
        Me.txt_Sname.IsValidated = False
        Me.txt_Sname.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Sname.Location = New System.Drawing.Point(388, 69)
        Me.txt_Sname.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Sname.MandatoryField = False
        Me.txt_Sname.MaxLength = 40
        Me.txt_Sname.Name = "txt_Sname"
        Me.txt_Sname.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS._0
        Me.txt_Sname.RegularExpression = Nothing
        Me.txt_Sname.RegularExpressionErrorMessage = Nothing
        Me.txt_Sname.ShowMessage = True
        Me.txt_Sname.Size = New System.Drawing.Size(210, 22)
        Me.txt_Sname.TabIndex = 4
        '
        'txt_name
        '
        Me.txt_name.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_name.CustomInputTypeString = Nothing
        Me.txt_name.DisabledBackColor = System.Drawing.Color.White
        Me.txt_name.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_name.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_name.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.UPPERCASECHARACTERS
        Me.txt_name.IsValidated = False
        Me.txt_name.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_name.Location = New System.Drawing.Point(69, 69)
        Me.txt_name.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_name.MandatoryField = False
        Me.txt_name.MaxLength = 40
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS._0
        Me.txt_name.RegularExpression = Nothing
        Me.txt_name.RegularExpressionErrorMessage = Nothing
        Me.txt_name.ShowMessage = True
        Me.txt_name.Size = New System.Drawing.Size(210, 22)
        Me.txt_name.TabIndex = 3
        '
        'txt_remark
        '
        Me.txt_remark.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_remark.CustomInputTypeString = Nothing
        Me.txt_remark.DisabledBackColor = System.Drawing.Color.White
        Me.txt_remark.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_remark.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_remark.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.UPPERCASECHARACTERS
        Me.txt_remark.IsValidated = False
        Me.txt_remark.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_remark.Location = New System.Drawing.Point(69, 96)
        Me.txt_remark.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_remark.MandatoryField = False
        Me.txt_remark.MaxLength = 200
        Me.txt_remark.Name = "txt_remark"
        Me.txt_remark.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS._0
        Me.txt_remark.RegularExpression = Nothing
        Me.txt_remark.RegularExpressionErrorMessage = Nothing
        Me.txt_remark.ShowMessage = True
        Me.txt_remark.Size = New System.Drawing.Size(827, 22)
        Me.txt_remark.TabIndex = 12
        '
        'btn_tmView
        '
        Me.btn_tmView.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_tmView.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_tmView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_tmView.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_tmView.ForeColor = System.Drawing.Color.White
        Me.btn_tmView.Image = My.Resources.Resources.View
        Me.btn_tmView.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tmView.Location = New System.Drawing.Point(541, 294)
        Me.btn_tmView.Name = "btn_tmView"
        Me.btn_tmView.Size = New System.Drawing.Size(80, 30)
        Me.btn_tmView.TabIndex = 15
        Me.btn_tmView.Text = "&View"
        Me.btn_tmView.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_tmView.UseVisualStyleBackColor = False
        '
        'cbo_ProcessName
        '
        Me.cbo_ProcessName.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbo_ProcessName.ArrowColor = System.Drawing.Color.Black
        Me.cbo_ProcessName.BindedControl = CType(resources.GetObject("cbo_ProcessName.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.cbo_ProcessName.BorderStyle = CustomComboBox.TipiBordi.FlatWithBorder
        Me.cbo_ProcessName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbo_ProcessName.ColumnNum = 1
        Me.cbo_ProcessName.ColumnWidth = "121"
        Me.cbo_ProcessName.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbo_ProcessName.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbo_ProcessName.DisabledBackColor = System.Drawing.Color.White
        Me.cbo_ProcessName.DisabledBorderColor = System.Drawing.Color.Black
        Me.cbo_ProcessName.DisabledForeColor = System.Drawing.Color.Black
        Me.cbo_ProcessName.DisplayMember = "Text"
        Me.cbo_ProcessName.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbo_ProcessName.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cbo_ProcessName.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbo_ProcessName.DropDownForeColor = System.Drawing.Color.Black
        Me.cbo_ProcessName.DropDownStyle = CustomComboBox.CustomDropDownStyle.Dropdown
        Me.cbo_ProcessName.DropDownWidth = 141
        Me.cbo_ProcessName.GridLineColor = System.Drawing.Color.LightGray
        Me.cbo_ProcessName.GridLineHorizontal = False
        Me.cbo_ProcessName.GridLineVertical = False
        Me.cbo_ProcessName.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cbo_ProcessName.HighlightBorderOnMouseEvents = True
        Me.cbo_ProcessName.LoadingType = CustomComboBox.CaricamentoCombo.IndexSeleziona
        Me.cbo_ProcessName.Location = New System.Drawing.Point(69, 43)
        Me.cbo_ProcessName.ManagingFastMouseMoving = True
        Me.cbo_ProcessName.ManagingFastMouseMovingInterval = 30
        Me.cbo_ProcessName.Name = "cbo_ProcessName"
        Me.cbo_ProcessName.NormalBorderColor = System.Drawing.Color.Black
        Me.cbo_ProcessName.SelectedItem = Nothing
        Me.cbo_ProcessName.SelectedValue = Nothing
        Me.cbo_ProcessName.Size = New System.Drawing.Size(210, 23)
        Me.cbo_ProcessName.TabIndex = 0
        '
        'cbo_ProcessTag
        '
        Me.cbo_ProcessTag.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbo_ProcessTag.ArrowColor = System.Drawing.Color.Black
        Me.cbo_ProcessTag.BindedControl = CType(resources.GetObject("cbo_ProcessTag.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.cbo_ProcessTag.BorderStyle = CustomComboBox.TipiBordi.FlatWithBorder
        Me.cbo_ProcessTag.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbo_ProcessTag.ColumnNum = 1
        Me.cbo_ProcessTag.ColumnWidth = "121"
        Me.cbo_ProcessTag.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbo_ProcessTag.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbo_ProcessTag.DisabledBackColor = System.Drawing.Color.White
        Me.cbo_ProcessTag.DisabledBorderColor = System.Drawing.Color.Black
        Me.cbo_ProcessTag.DisabledForeColor = System.Drawing.Color.Black
        Me.cbo_ProcessTag.DisplayMember = "Text"
        Me.cbo_ProcessTag.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbo_ProcessTag.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cbo_ProcessTag.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbo_ProcessTag.DropDownForeColor = System.Drawing.Color.Black
        Me.cbo_ProcessTag.DropDownStyle = CustomComboBox.CustomDropDownStyle.Dropdown
        Me.cbo_ProcessTag.DropDownWidth = 141
        Me.cbo_ProcessTag.GridLineColor = System.Drawing.Color.LightGray
        Me.cbo_ProcessTag.GridLineHorizontal = False
        Me.cbo_ProcessTag.GridLineVertical = False
        Me.cbo_ProcessTag.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cbo_ProcessTag.HighlightBorderOnMouseEvents = True
        Me.cbo_ProcessTag.LoadingType = CustomComboBox.CaricamentoCombo.IndexSeleziona
        Me.cbo_ProcessTag.Location = New System.Drawing.Point(686, 43)
        Me.cbo_ProcessTag.ManagingFastMouseMoving = True
        Me.cbo_ProcessTag.ManagingFastMouseMovingInterval = 30
        Me.cbo_ProcessTag.Name = "cbo_ProcessTag"
        Me.cbo_ProcessTag.NormalBorderColor = System.Drawing.Color.Black
        Me.cbo_ProcessTag.SelectedItem = Nothing
        Me.cbo_ProcessTag.SelectedValue = Nothing
        Me.cbo_ProcessTag.Size = New System.Drawing.Size(210, 23)
        Me.cbo_ProcessTag.TabIndex = 2
        '
        'cbo_tempType
        '
        Me.cbo_tempType.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbo_tempType.ArrowColor = System.Drawing.Color.Black
        Me.cbo_tempType.BindedControl = CType(resources.GetObject("cbo_tempType.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.cbo_tempType.BorderStyle = CustomComboBox.TipiBordi.FlatWithBorder
        Me.cbo_tempType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbo_tempType.ColumnNum = 1
        Me.cbo_tempType.ColumnWidth = "121"
        Me.cbo_tempType.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbo_tempType.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbo_tempType.DisabledBackColor = System.Drawing.Color.White
        Me.cbo_tempType.DisabledBorderColor = System.Drawing.Color.Black
        Me.cbo_tempType.DisabledForeColor = System.Drawing.Color.Black
        Me.cbo_tempType.DisplayMember = "Text"
        Me.cbo_tempType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbo_tempType.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cbo_tempType.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbo_tempType.DropDownForeColor = System.Drawing.Color.Black
        Me.cbo_tempType.DropDownStyle = CustomComboBox.CustomDropDownStyle.Dropdown
        Me.cbo_tempType.DropDownWidth = 141
        Me.cbo_tempType.GridLineColor = System.Drawing.Color.LightGray
        Me.cbo_tempType.GridLineHorizontal = False
        Me.cbo_tempType.GridLineVertical = False
        Me.cbo_tempType.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cbo_tempType.HighlightBorderOnMouseEvents = True
        Me.cbo_tempType.LoadingType = CustomComboBox.CaricamentoCombo.IndexSeleziona
        Me.cbo_tempType.Location = New System.Drawing.Point(388, 43)
        Me.cbo_tempType.ManagingFastMouseMoving = True
        Me.cbo_tempType.ManagingFastMouseMovingInterval = 30
        Me.cbo_tempType.Name = "cbo_tempType"
        Me.cbo_tempType.NormalBorderColor = System.Drawing.Color.Black
        Me.cbo_tempType.SelectedItem = Nothing
        Me.cbo_tempType.SelectedValue = Nothing
        Me.cbo_tempType.Size = New System.Drawing.Size(210, 23)
        Me.cbo_tempType.TabIndex = 1
        '
        'dgv_Fields
        '
        Me.dgv_Fields.AllowUserToAddRows = False
        Me.dgv_Fields.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Fields.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Fields.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Fields.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Fields.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Fields.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Fields.GridDateFormat = Nothing
        Me.dgv_Fields.Location = New System.Drawing.Point(627, 146)
        Me.dgv_Fields.Name = "dgv_Fields"
        Me.dgv_Fields.ReadOnly = True
        Me.dgv_Fields.RowHeadersVisible = False
        Me.dgv_Fields.Size = New System.Drawing.Size(269, 323)
        Me.dgv_Fields.TabIndex = 81
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(5, 98)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 14)
        Me.Label10.TabIndex = 80
        Me.Label10.Text = "Remarks"
        '
        'frm_TemplateConfiq
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 481)
        Me.Controls.Add(Me.dgv_Fields)
        Me.Controls.Add(Me.cbo_ProcessName)
        Me.Controls.Add(Me.cbo_tempType)
        Me.Controls.Add(Me.cbo_ProcessTag)
        Me.Controls.Add(Me.btn_tmView)
        Me.Controls.Add(Me.txt_remark)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txt_name)
        Me.Controls.Add(Me.txt_Sname)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.rtxtTemplateView)
        Me.Controls.Add(Me.rtxtTemplate)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_TemplateConfiq"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_TemplateConfiq"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_Fields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents rtxtTemplate As System.Windows.Forms.RichTextBox
    Friend WithEvents rtxtTemplateView As System.Windows.Forms.RichTextBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_Sname As CustomTextBox.CustomTextBox
    Friend WithEvents txt_name As CustomTextBox.CustomTextBox
    Friend WithEvents txt_remark As CustomTextBox.CustomTextBox
    Friend WithEvents btn_tmView As System.Windows.Forms.Button
    Friend WithEvents cbo_ProcessName As CustomComboBox
    Friend WithEvents cbo_ProcessTag As CustomComboBox
    Friend WithEvents cbo_tempType As CustomComboBox
    Friend WithEvents dgv_Fields As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
