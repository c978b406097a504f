<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CommonMaster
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_CommonMaster))
        Me.txt_Name = New CustomTextBox.CustomTextBox(Me.components)
        Me.Lbl_Name = New System.Windows.Forms.Label()
        Me.lbl_DispName = New System.Windows.Forms.Label()
        Me.txt_DispName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Lbl_Remarks = New System.Windows.Forms.Label()
        Me.txt_Remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_leavetag = New System.Windows.Forms.Label()
        Me.ddl_LeaveTag = New CustomComboBox()
        Me.pnl_Header.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_Name
        '
        Me.txt_Name.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Name.CustomInputTypeString = Nothing
        Me.txt_Name.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Name.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Name.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Name.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_ALPHANUMERIC
        Me.txt_Name.IsValidated = False
        Me.txt_Name.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Name.Location = New System.Drawing.Point(125, 56)
        Me.txt_Name.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Name.MandatoryField = False
        Me.txt_Name.MaxLength = 100
        Me.txt_Name.Name = "txt_Name"
        Me.txt_Name.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_SCALED
        Me.txt_Name.RegularExpression = Nothing
        Me.txt_Name.RegularExpressionErrorMessage = Nothing
        Me.txt_Name.ShowMessage = True
        Me.txt_Name.Size = New System.Drawing.Size(307, 22)
        Me.txt_Name.TabIndex = 0
        '
        'Lbl_Name
        '
        Me.Lbl_Name.AutoSize = True
        Me.Lbl_Name.Location = New System.Drawing.Point(25, 59)
        Me.Lbl_Name.Name = "Lbl_Name"
        Me.Lbl_Name.Size = New System.Drawing.Size(63, 14)
        Me.Lbl_Name.TabIndex = 11
        Me.Lbl_Name.Text = "Field Type"
        '
        'lbl_DispName
        '
        Me.lbl_DispName.AutoSize = True
        Me.lbl_DispName.Location = New System.Drawing.Point(25, 83)
        Me.lbl_DispName.Name = "lbl_DispName"
        Me.lbl_DispName.Size = New System.Drawing.Size(78, 14)
        Me.lbl_DispName.TabIndex = 15
        Me.lbl_DispName.Text = "Display Name"
        Me.lbl_DispName.Visible = False
        '
        'txt_DispName
        '
        Me.txt_DispName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_DispName.CustomInputTypeString = Nothing
        Me.txt_DispName.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_DispName.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_DispName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_DispName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_ALPHANUMERIC
        Me.txt_DispName.IsValidated = False
        Me.txt_DispName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_DispName.Location = New System.Drawing.Point(125, 80)
        Me.txt_DispName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_DispName.MandatoryField = False
        Me.txt_DispName.MaxLength = 20
        Me.txt_DispName.Name = "txt_DispName"
        Me.txt_DispName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_SCALED
        Me.txt_DispName.RegularExpression = Nothing
        Me.txt_DispName.RegularExpressionErrorMessage = Nothing
        Me.txt_DispName.ShowMessage = True
        Me.txt_DispName.Size = New System.Drawing.Size(307, 22)
        Me.txt_DispName.TabIndex = 1
        Me.txt_DispName.Visible = False
        '
        'Lbl_Remarks
        '
        Me.Lbl_Remarks.AutoSize = True
        Me.Lbl_Remarks.Location = New System.Drawing.Point(25, 137)
        Me.Lbl_Remarks.Name = "Lbl_Remarks"
        Me.Lbl_Remarks.Size = New System.Drawing.Size(52, 14)
        Me.Lbl_Remarks.TabIndex = 13
        Me.Lbl_Remarks.Text = "Remarks"
        '
        'txt_Remarks
        '
        Me.txt_Remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTOFORMAT_NONE
        Me.txt_Remarks.CustomInputTypeString = Nothing
        Me.txt_Remarks.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Remarks.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_INPUTTYPE_ALPHANUMERIC
        Me.txt_Remarks.IsValidated = False
        Me.txt_Remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Remarks.Location = New System.Drawing.Point(125, 134)
        Me.txt_Remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Remarks.MandatoryField = False
        Me.txt_Remarks.MaxLength = 100
        Me.txt_Remarks.Multiline = True
        Me.txt_Remarks.Name = "txt_Remarks"
        Me.txt_Remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_SCALED
        Me.txt_Remarks.RegularExpression = Nothing
        Me.txt_Remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_Remarks.ShowMessage = True
        Me.txt_Remarks.Size = New System.Drawing.Size(307, 48)
        Me.txt_Remarks.TabIndex = 3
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
        Me.pnl_Header.Size = New System.Drawing.Size(440, 34)
        Me.pnl_Header.TabIndex = 4
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 6)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(55, 19)
        Me.lbl_Header.TabIndex = 52
        Me.lbl_Header.Text = "Master"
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
        Me.btn_Exit.Location = New System.Drawing.Point(357, 1)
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
        Me.btn_Save.Location = New System.Drawing.Point(275, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(104, 59)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 14)
        Me.Label9.TabIndex = 88
        Me.Label9.Text = "*"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(104, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 14)
        Me.Label1.TabIndex = 89
        Me.Label1.Text = "*"
        '
        'lbl_leavetag
        '
        Me.lbl_leavetag.AutoSize = True
        Me.lbl_leavetag.Location = New System.Drawing.Point(25, 111)
        Me.lbl_leavetag.Name = "lbl_leavetag"
        Me.lbl_leavetag.Size = New System.Drawing.Size(64, 14)
        Me.lbl_leavetag.TabIndex = 90
        Me.lbl_leavetag.Text = "Leave Tag"
        Me.lbl_leavetag.Visible = False
        '
        'ddl_LeaveTag
        '
        Me.ddl_LeaveTag.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_LeaveTag.ArrowColor = System.Drawing.Color.Black
        Me.ddl_LeaveTag.BackColor = System.Drawing.SystemColors.Window
        Me.ddl_LeaveTag.BindedControl = CType(resources.GetObject("ddl_LeaveTag.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_LeaveTag.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_LeaveTag.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_LeaveTag.ColumnNum = 4
        Me.ddl_LeaveTag.ColumnWidth = "130; 70;100; 0"
        Me.ddl_LeaveTag.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_LeaveTag.DisabledArrowColor = System.Drawing.SystemColors.GrayText
        Me.ddl_LeaveTag.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_LeaveTag.DisabledBorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.ddl_LeaveTag.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_LeaveTag.DisplayMember = "Text"
        Me.ddl_LeaveTag.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_LeaveTag.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_LeaveTag.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_LeaveTag.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_LeaveTag.DropDownHeight = 260
        Me.ddl_LeaveTag.DropDownStyle = CustomComboBox.CustomDropDownStyle.CustomDropDownList
        Me.ddl_LeaveTag.DropDownWidth = 300
        Me.ddl_LeaveTag.GridLineColor = System.Drawing.Color.Black
        Me.ddl_LeaveTag.GridLineHorizontal = True
        Me.ddl_LeaveTag.GridLineVertical = True
        Me.ddl_LeaveTag.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_LeaveTag.HighlightBorderOnMouseEvents = True
        Me.ddl_LeaveTag.IntegralHeight = False
        Me.ddl_LeaveTag.LoadingType = CustomComboBox.CaricamentoCombo.Stringa
        Me.ddl_LeaveTag.Location = New System.Drawing.Point(125, 108)
        Me.ddl_LeaveTag.ManagingFastMouseMoving = True
        Me.ddl_LeaveTag.ManagingFastMouseMovingInterval = 30
        Me.ddl_LeaveTag.Name = "ddl_LeaveTag"
        Me.ddl_LeaveTag.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_LeaveTag.SelectedItem = Nothing
        Me.ddl_LeaveTag.SelectedValue = Nothing
        Me.ddl_LeaveTag.Size = New System.Drawing.Size(307, 23)
        Me.ddl_LeaveTag.TabIndex = 2
        Me.ddl_LeaveTag.Visible = False
        '
        'frm_CommonMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 189)
        Me.Controls.Add(Me.ddl_LeaveTag)
        Me.Controls.Add(Me.lbl_leavetag)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txt_DispName)
        Me.Controls.Add(Me.lbl_DispName)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.txt_Remarks)
        Me.Controls.Add(Me.Lbl_Remarks)
        Me.Controls.Add(Me.Lbl_Name)
        Me.Controls.Add(Me.txt_Name)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frm_CommonMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Master Creation"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_Name As CustomTextBox.CustomTextBox
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents Lbl_Remarks As System.Windows.Forms.Label
    Friend WithEvents txt_Remarks As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_DispName As System.Windows.Forms.Label
    Friend WithEvents txt_DispName As CustomTextBox.CustomTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents lbl_leavetag As System.Windows.Forms.Label
    Friend WithEvents ddl_LeaveTag As CustomComboBox
End Class
