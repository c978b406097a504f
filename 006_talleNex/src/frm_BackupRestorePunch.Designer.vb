<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_BackupRestorePunch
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grp_Machine = New System.Windows.Forms.GroupBox()
        Me.btn_ClearBakDev = New System.Windows.Forms.Button()
        Me.lbl_backup = New System.Windows.Forms.Label()
        Me.txt_backupdev = New CustomTextBox.CustomTextBox(Me.components)
        Me.dgv_Device = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_TotalFinger = New System.Windows.Forms.Label()
        Me.lbl_TotalUser = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.grp_ToDevice = New System.Windows.Forms.GroupBox()
        Me.btn_ClearResDev = New System.Windows.Forms.Button()
        Me.lbl_restore = New System.Windows.Forms.Label()
        Me.txt_restoredev = New CustomTextBox.CustomTextBox(Me.components)
        Me.chk_All_ToDevice = New System.Windows.Forms.CheckBox()
        Me.dgv_ToDevice = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.TabEmployee = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.chk_AllEmp = New System.Windows.Forms.CheckBox()
        Me.dgv_Employee = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgv_backup_failed = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txt_clearEmp = New System.Windows.Forms.Button()
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.MyProgress = New System.Windows.Forms.ProgressBar()
        Me.lbl_Search = New System.Windows.Forms.Label()
        Me.pnOption = New System.Windows.Forms.Panel()
        Me.rdDeleteDeviceAdmin = New System.Windows.Forms.RadioButton()
        Me.rdRestore = New System.Windows.Forms.RadioButton()
        Me.rdSetEmployeeName = New System.Windows.Forms.RadioButton()
        Me.rdAdmin = New System.Windows.Forms.RadioButton()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.btnLoadData = New System.Windows.Forms.Button()
        Me.Timer_VidoHelp = New System.Windows.Forms.Timer(Me.components)
        Me.grp_Machine.SuspendLayout()
        CType(Me.dgv_Device, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        Me.grp_ToDevice.SuspendLayout()
        CType(Me.dgv_ToDevice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabEmployee.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgv_Employee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgv_backup_failed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnOption.SuspendLayout()
        Me.SuspendLayout()
        '
        'grp_Machine
        '
        Me.grp_Machine.Controls.Add(Me.btn_ClearBakDev)
        Me.grp_Machine.Controls.Add(Me.lbl_backup)
        Me.grp_Machine.Controls.Add(Me.txt_backupdev)
        Me.grp_Machine.Controls.Add(Me.dgv_Device)
        Me.grp_Machine.Location = New System.Drawing.Point(2, 63)
        Me.grp_Machine.Name = "grp_Machine"
        Me.grp_Machine.Size = New System.Drawing.Size(449, 173)
        Me.grp_Machine.TabIndex = 91
        Me.grp_Machine.TabStop = False
        Me.grp_Machine.Text = "Backup Device"
        '
        'btn_ClearBakDev
        '
        Me.btn_ClearBakDev.BackColor = System.Drawing.SystemColors.Control
        Me.btn_ClearBakDev.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearBakDev.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearBakDev.ForeColor = System.Drawing.Color.White
        Me.btn_ClearBakDev.Image = My.Resources.Resources.cross_script
        Me.btn_ClearBakDev.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearBakDev.Location = New System.Drawing.Point(96, 10)
        Me.btn_ClearBakDev.Name = "btn_ClearBakDev"
        Me.btn_ClearBakDev.Size = New System.Drawing.Size(22, 18)
        Me.btn_ClearBakDev.TabIndex = 33
        Me.btn_ClearBakDev.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearBakDev.UseVisualStyleBackColor = False
        '
        'lbl_backup
        '
        Me.lbl_backup.AutoSize = True
        Me.lbl_backup.Location = New System.Drawing.Point(323, 12)
        Me.lbl_backup.Name = "lbl_backup"
        Me.lbl_backup.Size = New System.Drawing.Size(14, 14)
        Me.lbl_backup.TabIndex = 5
        Me.lbl_backup.Text = "b"
        '
        'txt_backupdev
        '
        Me.txt_backupdev.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_backupdev.CustomInputTypeString = Nothing
        Me.txt_backupdev.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_backupdev.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_backupdev.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_backupdev.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txt_backupdev.IsValidated = False
        Me.txt_backupdev.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_backupdev.Location = New System.Drawing.Point(119, 9)
        Me.txt_backupdev.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_backupdev.MandatoryField = False
        Me.txt_backupdev.Name = "txt_backupdev"
        Me.txt_backupdev.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.EXACT
        Me.txt_backupdev.RegularExpression = Nothing
        Me.txt_backupdev.RegularExpressionErrorMessage = Nothing
        Me.txt_backupdev.ShowMessage = True
        Me.txt_backupdev.Size = New System.Drawing.Size(202, 22)
        Me.txt_backupdev.TabIndex = 4
        '
        'dgv_Device
        '
        Me.dgv_Device.AllowUserToAddRows = False
        Me.dgv_Device.AllowUserToDeleteRows = False
        Me.dgv_Device.AllowUserToResizeRows = False
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.dgv_Device.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_Device.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Device.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Device.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Device.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Device.CellForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Device.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv_Device.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Device.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgv_Device.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dgv_Device.GridDateFormat = Nothing
        Me.dgv_Device.Location = New System.Drawing.Point(3, 34)
        Me.dgv_Device.Name = "dgv_Device"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Device.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv_Device.RowHeadersVisible = False
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgv_Device.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgv_Device.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.dgv_Device.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.dgv_Device.Size = New System.Drawing.Size(443, 136)
        Me.dgv_Device.TabIndex = 3
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_TotalFinger)
        Me.pnl_Header.Controls.Add(Me.lbl_TotalUser)
        Me.pnl_Header.Controls.Add(Me.lblMessage)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(950, 33)
        Me.pnl_Header.TabIndex = 93
        '
        'lbl_TotalFinger
        '
        Me.lbl_TotalFinger.AutoSize = True
        Me.lbl_TotalFinger.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TotalFinger.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_TotalFinger.Location = New System.Drawing.Point(262, 4)
        Me.lbl_TotalFinger.Name = "lbl_TotalFinger"
        Me.lbl_TotalFinger.Size = New System.Drawing.Size(77, 16)
        Me.lbl_TotalFinger.TabIndex = 250
        Me.lbl_TotalFinger.Text = "Total Finger"
        '
        'lbl_TotalUser
        '
        Me.lbl_TotalUser.AutoSize = True
        Me.lbl_TotalUser.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TotalUser.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_TotalUser.Location = New System.Drawing.Point(147, 4)
        Me.lbl_TotalUser.Name = "lbl_TotalUser"
        Me.lbl_TotalUser.Size = New System.Drawing.Size(67, 16)
        Me.lbl_TotalUser.TabIndex = 249
        Me.lbl_TotalUser.Text = "Total User"
        '
        'lblMessage
        '
        Me.lblMessage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Yellow
        Me.lblMessage.Location = New System.Drawing.Point(400, 4)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(215, 16)
        Me.lblMessage.TabIndex = 62
        Me.lblMessage.Text = "Message"
        Me.lblMessage.Visible = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(4, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(53, 14)
        Me.lbl_Header.TabIndex = 53
        Me.lbl_Header.Text = "Process"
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
        Me.btn_Exit.Location = New System.Drawing.Point(867, 0)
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
        'grp_ToDevice
        '
        Me.grp_ToDevice.Controls.Add(Me.btn_ClearResDev)
        Me.grp_ToDevice.Controls.Add(Me.lbl_restore)
        Me.grp_ToDevice.Controls.Add(Me.txt_restoredev)
        Me.grp_ToDevice.Controls.Add(Me.chk_All_ToDevice)
        Me.grp_ToDevice.Controls.Add(Me.dgv_ToDevice)
        Me.grp_ToDevice.Location = New System.Drawing.Point(450, 63)
        Me.grp_ToDevice.Name = "grp_ToDevice"
        Me.grp_ToDevice.Size = New System.Drawing.Size(498, 173)
        Me.grp_ToDevice.TabIndex = 94
        Me.grp_ToDevice.TabStop = False
        Me.grp_ToDevice.Text = "Restore Device"
        '
        'btn_ClearResDev
        '
        Me.btn_ClearResDev.BackColor = System.Drawing.SystemColors.Control
        Me.btn_ClearResDev.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearResDev.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearResDev.ForeColor = System.Drawing.Color.White
        Me.btn_ClearResDev.Image = My.Resources.Resources.cross_script
        Me.btn_ClearResDev.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearResDev.Location = New System.Drawing.Point(99, 10)
        Me.btn_ClearResDev.Name = "btn_ClearResDev"
        Me.btn_ClearResDev.Size = New System.Drawing.Size(23, 18)
        Me.btn_ClearResDev.TabIndex = 34
        Me.btn_ClearResDev.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearResDev.UseVisualStyleBackColor = False
        '
        'lbl_restore
        '
        Me.lbl_restore.AutoSize = True
        Me.lbl_restore.Location = New System.Drawing.Point(327, 12)
        Me.lbl_restore.Name = "lbl_restore"
        Me.lbl_restore.Size = New System.Drawing.Size(11, 14)
        Me.lbl_restore.TabIndex = 6
        Me.lbl_restore.Text = "r"
        '
        'txt_restoredev
        '
        Me.txt_restoredev.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_restoredev.CustomInputTypeString = Nothing
        Me.txt_restoredev.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_restoredev.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_restoredev.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_restoredev.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txt_restoredev.IsValidated = False
        Me.txt_restoredev.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_restoredev.Location = New System.Drawing.Point(123, 9)
        Me.txt_restoredev.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_restoredev.MandatoryField = False
        Me.txt_restoredev.Name = "txt_restoredev"
        Me.txt_restoredev.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.EXACT
        Me.txt_restoredev.RegularExpression = Nothing
        Me.txt_restoredev.RegularExpressionErrorMessage = Nothing
        Me.txt_restoredev.ShowMessage = True
        Me.txt_restoredev.Size = New System.Drawing.Size(202, 22)
        Me.txt_restoredev.TabIndex = 5
        '
        'chk_All_ToDevice
        '
        Me.chk_All_ToDevice.AutoSize = True
        Me.chk_All_ToDevice.Location = New System.Drawing.Point(12, 38)
        Me.chk_All_ToDevice.Name = "chk_All_ToDevice"
        Me.chk_All_ToDevice.Size = New System.Drawing.Size(15, 14)
        Me.chk_All_ToDevice.TabIndex = 4
        Me.chk_All_ToDevice.UseVisualStyleBackColor = True
        '
        'dgv_ToDevice
        '
        Me.dgv_ToDevice.AllowUserToAddRows = False
        Me.dgv_ToDevice.AllowUserToDeleteRows = False
        Me.dgv_ToDevice.AllowUserToResizeRows = False
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.dgv_ToDevice.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgv_ToDevice.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_ToDevice.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_ToDevice.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_ToDevice.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_ToDevice.CellForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_ToDevice.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgv_ToDevice.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_ToDevice.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgv_ToDevice.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dgv_ToDevice.GridDateFormat = Nothing
        Me.dgv_ToDevice.Location = New System.Drawing.Point(3, 34)
        Me.dgv_ToDevice.Name = "dgv_ToDevice"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_ToDevice.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgv_ToDevice.RowHeadersVisible = False
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.dgv_ToDevice.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgv_ToDevice.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.dgv_ToDevice.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.dgv_ToDevice.Size = New System.Drawing.Size(492, 136)
        Me.dgv_ToDevice.TabIndex = 3
        '
        'TabEmployee
        '
        Me.TabEmployee.Controls.Add(Me.TabPage1)
        Me.TabEmployee.Controls.Add(Me.TabPage2)
        Me.TabEmployee.Location = New System.Drawing.Point(5, 245)
        Me.TabEmployee.Name = "TabEmployee"
        Me.TabEmployee.SelectedIndex = 0
        Me.TabEmployee.Size = New System.Drawing.Size(940, 380)
        Me.TabEmployee.TabIndex = 6
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.chk_AllEmp)
        Me.TabPage1.Controls.Add(Me.dgv_Employee)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(932, 353)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Employees"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'chk_AllEmp
        '
        Me.chk_AllEmp.AutoSize = True
        Me.chk_AllEmp.Location = New System.Drawing.Point(13, 7)
        Me.chk_AllEmp.Name = "chk_AllEmp"
        Me.chk_AllEmp.Size = New System.Drawing.Size(15, 14)
        Me.chk_AllEmp.TabIndex = 7
        Me.chk_AllEmp.UseVisualStyleBackColor = True
        Me.chk_AllEmp.Visible = False
        '
        'dgv_Employee
        '
        Me.dgv_Employee.AllowUserToAddRows = False
        Me.dgv_Employee.AllowUserToDeleteRows = False
        Me.dgv_Employee.AllowUserToResizeRows = False
        Me.dgv_Employee.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Employee.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Employee.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Employee.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Employee.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Employee.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Employee.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_Employee.GridDateFormat = Nothing
        Me.dgv_Employee.Location = New System.Drawing.Point(3, 3)
        Me.dgv_Employee.Name = "dgv_Employee"
        Me.dgv_Employee.RowHeadersVisible = False
        Me.dgv_Employee.Size = New System.Drawing.Size(926, 347)
        Me.dgv_Employee.TabIndex = 6
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgv_backup_failed)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(932, 353)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Backup Failed Employees"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgv_backup_failed
        '
        Me.dgv_backup_failed.AllowUserToAddRows = False
        Me.dgv_backup_failed.AllowUserToDeleteRows = False
        Me.dgv_backup_failed.AllowUserToResizeRows = False
        Me.dgv_backup_failed.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_backup_failed.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_backup_failed.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_backup_failed.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_backup_failed.CellForeColor = System.Drawing.Color.Black
        Me.dgv_backup_failed.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_backup_failed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_backup_failed.GridDateFormat = Nothing
        Me.dgv_backup_failed.Location = New System.Drawing.Point(3, 3)
        Me.dgv_backup_failed.Name = "dgv_backup_failed"
        Me.dgv_backup_failed.RowHeadersVisible = False
        Me.dgv_backup_failed.Size = New System.Drawing.Size(926, 347)
        Me.dgv_backup_failed.TabIndex = 8
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txt_clearEmp)
        Me.Panel1.Controls.Add(Me.txt_Search)
        Me.Panel1.Controls.Add(Me.MyProgress)
        Me.Panel1.Controls.Add(Me.lbl_Search)
        Me.Panel1.Location = New System.Drawing.Point(231, 243)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(710, 27)
        Me.Panel1.TabIndex = 9
        '
        'txt_clearEmp
        '
        Me.txt_clearEmp.BackColor = System.Drawing.SystemColors.Control
        Me.txt_clearEmp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.txt_clearEmp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_clearEmp.ForeColor = System.Drawing.Color.White
        Me.txt_clearEmp.Image = My.Resources.Resources.cross_script
        Me.txt_clearEmp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txt_clearEmp.Location = New System.Drawing.Point(4, 4)
        Me.txt_clearEmp.Name = "txt_clearEmp"
        Me.txt_clearEmp.Size = New System.Drawing.Size(22, 18)
        Me.txt_clearEmp.TabIndex = 100
        Me.txt_clearEmp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txt_clearEmp.UseVisualStyleBackColor = False
        '
        'txt_Search
        '
        Me.txt_Search.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_Search.CustomInputTypeString = Nothing
        Me.txt_Search.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Search.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Search.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.CUSTOM
        Me.txt_Search.IsValidated = False
        Me.txt_Search.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Location = New System.Drawing.Point(28, 3)
        Me.txt_Search.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search.MandatoryField = False
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.EXACT
        Me.txt_Search.RegularExpression = Nothing
        Me.txt_Search.RegularExpressionErrorMessage = Nothing
        Me.txt_Search.ShowMessage = True
        Me.txt_Search.Size = New System.Drawing.Size(202, 22)
        Me.txt_Search.TabIndex = 1
        '
        'MyProgress
        '
        Me.MyProgress.Location = New System.Drawing.Point(420, 4)
        Me.MyProgress.Name = "MyProgress"
        Me.MyProgress.Size = New System.Drawing.Size(287, 18)
        Me.MyProgress.TabIndex = 99
        '
        'lbl_Search
        '
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.Location = New System.Drawing.Point(233, 7)
        Me.lbl_Search.Name = "lbl_Search"
        Me.lbl_Search.Size = New System.Drawing.Size(14, 14)
        Me.lbl_Search.TabIndex = 0
        Me.lbl_Search.Text = "e"
        '
        'pnOption
        '
        Me.pnOption.Controls.Add(Me.rdDeleteDeviceAdmin)
        Me.pnOption.Controls.Add(Me.rdRestore)
        Me.pnOption.Controls.Add(Me.rdSetEmployeeName)
        Me.pnOption.Controls.Add(Me.rdAdmin)
        Me.pnOption.Location = New System.Drawing.Point(5, 36)
        Me.pnOption.Name = "pnOption"
        Me.pnOption.Size = New System.Drawing.Size(940, 25)
        Me.pnOption.TabIndex = 98
        '
        'rdDeleteDeviceAdmin
        '
        Me.rdDeleteDeviceAdmin.AutoSize = True
        Me.rdDeleteDeviceAdmin.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rdDeleteDeviceAdmin.Location = New System.Drawing.Point(432, 4)
        Me.rdDeleteDeviceAdmin.Name = "rdDeleteDeviceAdmin"
        Me.rdDeleteDeviceAdmin.Size = New System.Drawing.Size(139, 18)
        Me.rdDeleteDeviceAdmin.TabIndex = 3
        Me.rdDeleteDeviceAdmin.Text = "Delete Device Admin"
        Me.rdDeleteDeviceAdmin.UseVisualStyleBackColor = True
        '
        'rdRestore
        '
        Me.rdRestore.AutoSize = True
        Me.rdRestore.Checked = True
        Me.rdRestore.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rdRestore.Location = New System.Drawing.Point(5, 4)
        Me.rdRestore.Name = "rdRestore"
        Me.rdRestore.Size = New System.Drawing.Size(109, 18)
        Me.rdRestore.TabIndex = 2
        Me.rdRestore.TabStop = True
        Me.rdRestore.Text = "Restore Fingers"
        Me.rdRestore.UseVisualStyleBackColor = True
        '
        'rdSetEmployeeName
        '
        Me.rdSetEmployeeName.AutoSize = True
        Me.rdSetEmployeeName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rdSetEmployeeName.Location = New System.Drawing.Point(124, 4)
        Me.rdSetEmployeeName.Name = "rdSetEmployeeName"
        Me.rdSetEmployeeName.Size = New System.Drawing.Size(136, 18)
        Me.rdSetEmployeeName.TabIndex = 1
        Me.rdSetEmployeeName.Text = "Set Employee Name"
        Me.rdSetEmployeeName.UseVisualStyleBackColor = True
        '
        'rdAdmin
        '
        Me.rdAdmin.AutoSize = True
        Me.rdAdmin.ForeColor = System.Drawing.Color.MidnightBlue
        Me.rdAdmin.Location = New System.Drawing.Point(266, 4)
        Me.rdAdmin.Name = "rdAdmin"
        Me.rdAdmin.Size = New System.Drawing.Size(160, 18)
        Me.rdAdmin.TabIndex = 0
        Me.rdAdmin.Text = "Set Device Administrator"
        Me.rdAdmin.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblStatus.Location = New System.Drawing.Point(13, 578)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(0, 16)
        Me.lblStatus.TabIndex = 100
        '
        'btnLoadData
        '
        Me.btnLoadData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoadData.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnLoadData.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnLoadData.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnLoadData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLoadData.ForeColor = System.Drawing.Color.White
        Me.btnLoadData.Image = My.Resources.Resources.ButtonRefresh
        Me.btnLoadData.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLoadData.Location = New System.Drawing.Point(704, 1)
        Me.btnLoadData.Name = "btnLoadData"
        Me.btnLoadData.Size = New System.Drawing.Size(80, 30)
        Me.btnLoadData.TabIndex = 64
        Me.btnLoadData.Text = "Load"
        Me.btnLoadData.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLoadData.UseVisualStyleBackColor = False
        '
        'Timer_VidoHelp
        '
        Me.Timer_VidoHelp.Enabled = True
        Me.Timer_VidoHelp.Interval = 700
        '
        'frm_BackupRestorePunch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(950, 627)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabEmployee)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.btnLoadData)
        Me.Controls.Add(Me.pnOption)
        Me.Controls.Add(Me.grp_ToDevice)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.grp_Machine)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_BackupRestorePunch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_BackupRestorePunch"
        Me.grp_Machine.ResumeLayout(False)
        Me.grp_Machine.PerformLayout()
        CType(Me.dgv_Device, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.grp_ToDevice.ResumeLayout(False)
        Me.grp_ToDevice.PerformLayout()
        CType(Me.dgv_ToDevice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabEmployee.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.dgv_Employee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgv_backup_failed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnOption.ResumeLayout(False)
        Me.pnOption.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grp_Machine As System.Windows.Forms.GroupBox
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents dgv_Device As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents grp_ToDevice As System.Windows.Forms.GroupBox
    Friend WithEvents chk_All_ToDevice As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_ToDevice As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents TabEmployee As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents chk_AllEmp As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Employee As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgv_backup_failed As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents pnOption As System.Windows.Forms.Panel
    Friend WithEvents rdDeleteDeviceAdmin As System.Windows.Forms.RadioButton
    Friend WithEvents rdRestore As System.Windows.Forms.RadioButton
    Friend WithEvents rdSetEmployeeName As System.Windows.Forms.RadioButton
    Friend WithEvents rdAdmin As System.Windows.Forms.RadioButton
    Friend WithEvents btnLoadData As System.Windows.Forms.Button
    Friend WithEvents MyProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalFinger As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalUser As System.Windows.Forms.Label
    Friend WithEvents Timer_VidoHelp As System.Windows.Forms.Timer
    Friend WithEvents txt_backupdev As CustomTextBox.CustomTextBox
    Friend WithEvents txt_restoredev As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_backup As System.Windows.Forms.Label
    Friend WithEvents lbl_restore As System.Windows.Forms.Label
    Friend WithEvents btn_ClearBakDev As System.Windows.Forms.Button
    Friend WithEvents btn_ClearResDev As System.Windows.Forms.Button
    Friend WithEvents txt_clearEmp As System.Windows.Forms.Button
End Class
