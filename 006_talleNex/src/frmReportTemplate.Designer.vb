<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportTemplate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportTemplate))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_name = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_sname = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cbo_field = New CustomComboBox()
        Me.txtHeader = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSubHeader = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgv_Fields = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.dgvReport = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RemoveColumnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btn_restoredefault = New System.Windows.Forms.Button()
        Me.btn_Remove = New System.Windows.Forms.Button()
        Me.btn_Backward = New System.Windows.Forms.Button()
        Me.btn_Forward = New System.Windows.Forms.Button()
        Me.btn_Rename = New System.Windows.Forms.Button()
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_Fields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 103)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 14)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Remarks"
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(951, 32)
        Me.pnl_Header.TabIndex = 19
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(3, 8)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(204, 16)
        Me.lbl_Header.TabIndex = 7
        Me.lbl_Header.Text = "Report Tempate Configuration"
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
        Me.btn_Exit.Location = New System.Drawing.Point(868, 0)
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
        Me.btn_Save.Location = New System.Drawing.Point(785, 0)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(434, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 14)
        Me.Label2.TabIndex = 78
        Me.Label2.Text = "Short Name"
        '
        'txt_name
        '
        Me.txt_name.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_name.CustomInputTypeString = Nothing
        Me.txt_name.DisabledBackColor = System.Drawing.Color.White
        Me.txt_name.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_name.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_name.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AllowAll
        Me.txt_name.IsValidated = False
        Me.txt_name.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_name.Location = New System.Drawing.Point(79, 40)
        Me.txt_name.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_name.MandatoryField = False
        Me.txt_name.MaxLength = 100
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_name.RegularExpression = Nothing
        Me.txt_name.RegularExpressionErrorMessage = Nothing
        Me.txt_name.ShowMessage = True
        Me.txt_name.Size = New System.Drawing.Size(331, 22)
        Me.txt_name.TabIndex = 0
        '
        'txt_sname
        '
        Me.txt_sname.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_sname.CustomInputTypeString = Nothing
        Me.txt_sname.DisabledBackColor = System.Drawing.Color.White
        Me.txt_sname.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_sname.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_sname.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AllowAll
        Me.txt_sname.IsValidated = False
        Me.txt_sname.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_sname.Location = New System.Drawing.Point(527, 40)
        Me.txt_sname.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_sname.MandatoryField = False
        Me.txt_sname.MaxLength = 50
        Me.txt_sname.Name = "txt_sname"
        Me.txt_sname.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_sname.RegularExpression = Nothing
        Me.txt_sname.RegularExpressionErrorMessage = Nothing
        Me.txt_sname.ShowMessage = True
        Me.txt_sname.Size = New System.Drawing.Size(367, 22)
        Me.txt_sname.TabIndex = 1
        '
        'txt_remarks
        '
        Me.txt_remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_remarks.CustomInputTypeString = Nothing
        Me.txt_remarks.DisabledBackColor = System.Drawing.Color.White
        Me.txt_remarks.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AllowAll
        Me.txt_remarks.IsValidated = False
        Me.txt_remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.Location = New System.Drawing.Point(79, 100)
        Me.txt_remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_remarks.MandatoryField = False
        Me.txt_remarks.MaxLength = 200
        Me.txt_remarks.Name = "txt_remarks"
        Me.txt_remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_remarks.RegularExpression = Nothing
        Me.txt_remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_remarks.ShowMessage = True
        Me.txt_remarks.Size = New System.Drawing.Size(817, 22)
        Me.txt_remarks.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(670, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(83, 14)
        Me.Label9.TabIndex = 92
        Me.Label9.Text = "Report Type"
        '
        'cbo_field
        '
        Me.cbo_field.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbo_field.ArrowColor = System.Drawing.Color.Black
        Me.cbo_field.BindedControl = CType(resources.GetObject("cbo_field.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.cbo_field.BorderStyle = CustomComboBox.TipiBordi.FlatXP
        Me.cbo_field.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbo_field.ColumnNum = 1
        Me.cbo_field.ColumnWidth = "121"
        Me.cbo_field.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbo_field.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbo_field.DisabledBackColor = System.Drawing.Color.White
        Me.cbo_field.DisabledBorderColor = System.Drawing.Color.Black
        Me.cbo_field.DisabledForeColor = System.Drawing.Color.Black
        Me.cbo_field.DisplayMember = "Text"
        Me.cbo_field.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbo_field.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cbo_field.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbo_field.DropDownForeColor = System.Drawing.Color.Black
        Me.cbo_field.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.cbo_field.DropDownWidth = 141
        Me.cbo_field.GridLineColor = System.Drawing.Color.LightGray
        Me.cbo_field.GridLineHorizontal = False
        Me.cbo_field.GridLineVertical = False
        Me.cbo_field.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cbo_field.HighlightBorderOnMouseEvents = True
        Me.cbo_field.LoadingType = CustomComboBox.CaricamentoCombo.ComboBoxItem
        Me.cbo_field.Location = New System.Drawing.Point(671, 146)
        Me.cbo_field.ManagingFastMouseMoving = True
        Me.cbo_field.ManagingFastMouseMovingInterval = 30
        Me.cbo_field.Name = "cbo_field"
        Me.cbo_field.NormalBorderColor = System.Drawing.Color.Black
        Me.cbo_field.SelectedItem = Nothing
        Me.cbo_field.SelectedValue = Nothing
        Me.cbo_field.Size = New System.Drawing.Size(269, 23)
        Me.cbo_field.TabIndex = 6
        '
        'txtHeader
        '
        Me.txtHeader.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txtHeader.CustomInputTypeString = Nothing
        Me.txtHeader.DisabledBackColor = System.Drawing.Color.White
        Me.txtHeader.DisabledForeColor = System.Drawing.Color.Black
        Me.txtHeader.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtHeader.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AllowAll
        Me.txtHeader.IsValidated = False
        Me.txtHeader.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtHeader.Location = New System.Drawing.Point(79, 68)
        Me.txtHeader.MandatoryColor = System.Drawing.Color.Empty
        Me.txtHeader.MandatoryField = False
        Me.txtHeader.MaxLength = 100
        Me.txtHeader.Name = "txtHeader"
        Me.txtHeader.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txtHeader.RegularExpression = Nothing
        Me.txtHeader.RegularExpressionErrorMessage = Nothing
        Me.txtHeader.ShowMessage = True
        Me.txtHeader.Size = New System.Drawing.Size(332, 22)
        Me.txtHeader.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 14)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Header"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(433, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 14)
        Me.Label6.TabIndex = 78
        Me.Label6.Text = "Sub Header"
        '
        'txtSubHeader
        '
        Me.txtSubHeader.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txtSubHeader.CustomInputTypeString = Nothing
        Me.txtSubHeader.DisabledBackColor = System.Drawing.Color.White
        Me.txtSubHeader.DisabledForeColor = System.Drawing.Color.Black
        Me.txtSubHeader.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtSubHeader.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AllowAll
        Me.txtSubHeader.IsValidated = False
        Me.txtSubHeader.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtSubHeader.Location = New System.Drawing.Point(526, 67)
        Me.txtSubHeader.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSubHeader.MandatoryField = False
        Me.txtSubHeader.MaxLength = 200
        Me.txtSubHeader.Name = "txtSubHeader"
        Me.txtSubHeader.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txtSubHeader.RegularExpression = Nothing
        Me.txtSubHeader.RegularExpressionErrorMessage = Nothing
        Me.txtSubHeader.ShowMessage = True
        Me.txtSubHeader.Size = New System.Drawing.Size(368, 22)
        Me.txtSubHeader.TabIndex = 4
        '
        'dgv_Fields
        '
        Me.dgv_Fields.AllowUserToAddRows = False
        Me.dgv_Fields.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Fields.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Fields.CellEditColorAfter = System.Drawing.SystemColors.ActiveCaption
        Me.dgv_Fields.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Fields.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Fields.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Fields.GridDateFormat = Nothing
        Me.dgv_Fields.Location = New System.Drawing.Point(671, 175)
        Me.dgv_Fields.MultiSelect = False
        Me.dgv_Fields.Name = "dgv_Fields"
        Me.dgv_Fields.RowHeadersVisible = False
        Me.dgv_Fields.Size = New System.Drawing.Size(267, 337)
        Me.dgv_Fields.TabIndex = 98
        '
        'dgvReport
        '
        Me.dgvReport.AllowUserToAddRows = False
        Me.dgvReport.AllowUserToResizeRows = False
        Me.dgvReport.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dgvReport.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvReport.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvReport.CellEditColorAfter = System.Drawing.SystemColors.ActiveCaption
        Me.dgvReport.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgvReport.CellForeColor = System.Drawing.Color.Black
        Me.dgvReport.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvReport.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgvReport.GridDateFormat = Nothing
        Me.dgvReport.Location = New System.Drawing.Point(15, 146)
        Me.dgvReport.MultiSelect = False
        Me.dgvReport.Name = "dgvReport"
        Me.dgvReport.ReadOnly = True
        Me.dgvReport.RowHeadersVisible = False
        Me.dgvReport.Size = New System.Drawing.Size(650, 366)
        Me.dgvReport.TabIndex = 99
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveColumnToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(164, 26)
        '
        'RemoveColumnToolStripMenuItem
        '
        Me.RemoveColumnToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.RemoveColumnToolStripMenuItem.Name = "RemoveColumnToolStripMenuItem"
        Me.RemoveColumnToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.RemoveColumnToolStripMenuItem.Text = "Remove Column"
        '
        'btn_restoredefault
        '
        Me.btn_restoredefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_restoredefault.BackColor = System.Drawing.Color.Silver
        Me.btn_restoredefault.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_restoredefault.FlatAppearance.BorderSize = 2
        Me.btn_restoredefault.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_restoredefault.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_restoredefault.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_restoredefault.ForeColor = System.Drawing.Color.Black
        Me.btn_restoredefault.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_restoredefault.Location = New System.Drawing.Point(847, 518)
        Me.btn_restoredefault.Name = "btn_restoredefault"
        Me.btn_restoredefault.Size = New System.Drawing.Size(19, 20)
        Me.btn_restoredefault.TabIndex = 8
        Me.btn_restoredefault.Text = "&Restore"
        Me.btn_restoredefault.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_restoredefault.UseVisualStyleBackColor = False
        Me.btn_restoredefault.Visible = False
        '
        'btn_Remove
        '
        Me.btn_Remove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Remove.BackColor = System.Drawing.Color.White
        Me.btn_Remove.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_Remove.FlatAppearance.BorderSize = 2
        Me.btn_Remove.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Remove.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Remove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Remove.ForeColor = System.Drawing.Color.White
        Me.btn_Remove.Image = My.Resources.Resources.delete
        Me.btn_Remove.Location = New System.Drawing.Point(81, 518)
        Me.btn_Remove.Name = "btn_Remove"
        Me.btn_Remove.Size = New System.Drawing.Size(31, 30)
        Me.btn_Remove.TabIndex = 103
        Me.btn_Remove.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Remove.UseVisualStyleBackColor = False
        '
        'btn_Backward
        '
        Me.btn_Backward.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Backward.BackColor = System.Drawing.Color.White
        Me.btn_Backward.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_Backward.FlatAppearance.BorderSize = 2
        Me.btn_Backward.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Backward.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Backward.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Backward.ForeColor = System.Drawing.Color.White
        Me.btn_Backward.Image = CType(resources.GetObject("btn_Backward.Image"), System.Drawing.Image)
        Me.btn_Backward.Location = New System.Drawing.Point(48, 518)
        Me.btn_Backward.Name = "btn_Backward"
        Me.btn_Backward.Size = New System.Drawing.Size(31, 30)
        Me.btn_Backward.TabIndex = 102
        Me.btn_Backward.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Backward.UseVisualStyleBackColor = False
        '
        'btn_Forward
        '
        Me.btn_Forward.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Forward.BackColor = System.Drawing.Color.White
        Me.btn_Forward.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_Forward.FlatAppearance.BorderSize = 2
        Me.btn_Forward.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Forward.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Forward.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Forward.ForeColor = System.Drawing.Color.White
        Me.btn_Forward.Image = CType(resources.GetObject("btn_Forward.Image"), System.Drawing.Image)
        Me.btn_Forward.Location = New System.Drawing.Point(15, 518)
        Me.btn_Forward.Name = "btn_Forward"
        Me.btn_Forward.Size = New System.Drawing.Size(31, 30)
        Me.btn_Forward.TabIndex = 101
        Me.btn_Forward.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Forward.UseVisualStyleBackColor = False
        '
        'btn_Rename
        '
        Me.btn_Rename.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Rename.BackColor = System.Drawing.Color.White
        Me.btn_Rename.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btn_Rename.FlatAppearance.BorderSize = 2
        Me.btn_Rename.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Rename.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Rename.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Rename.ForeColor = System.Drawing.Color.Black
        Me.btn_Rename.Image = My.Resources.Resources.edit
        Me.btn_Rename.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Rename.Location = New System.Drawing.Point(670, 518)
        Me.btn_Rename.Name = "btn_Rename"
        Me.btn_Rename.Size = New System.Drawing.Size(131, 28)
        Me.btn_Rename.TabIndex = 100
        Me.btn_Rename.Text = "&Rename Column"
        Me.btn_Rename.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Rename.UseVisualStyleBackColor = False
        '
        'frmReportTemplate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(950, 550)
        Me.Controls.Add(Me.btn_Remove)
        Me.Controls.Add(Me.btn_Backward)
        Me.Controls.Add(Me.btn_Forward)
        Me.Controls.Add(Me.btn_Rename)
        Me.Controls.Add(Me.btn_restoredefault)
        Me.Controls.Add(Me.dgvReport)
        Me.Controls.Add(Me.dgv_Fields)
        Me.Controls.Add(Me.cbo_field)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txt_remarks)
        Me.Controls.Add(Me.txtSubHeader)
        Me.Controls.Add(Me.txt_sname)
        Me.Controls.Add(Me.txtHeader)
        Me.Controls.Add(Me.txt_name)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmReportTemplate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_TemplateMaster"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_Fields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label  
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_name As CustomTextBox.CustomTextBox
    Friend WithEvents txt_sname As CustomTextBox.CustomTextBox
    Friend WithEvents txt_remarks As CustomTextBox.CustomTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cbo_field As CustomComboBox
    Friend WithEvents txtHeader As CustomTextBox.CustomTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSubHeader As CustomTextBox.CustomTextBox
    Friend WithEvents dgv_Fields As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents dgvReport As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RemoveColumnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_restoredefault As System.Windows.Forms.Button
    Friend WithEvents btn_Rename As System.Windows.Forms.Button
    Friend WithEvents btn_Forward As System.Windows.Forms.Button
    Friend WithEvents btn_Backward As System.Windows.Forms.Button
    Friend WithEvents btn_Remove As System.Windows.Forms.Button
End Class
