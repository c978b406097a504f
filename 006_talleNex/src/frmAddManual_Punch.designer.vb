<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddManual_Punch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddManual_Punch))
        Me.dgv_Attendance = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Export = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.dtp_InTime = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtp_OutTime = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboDeviceName = New CustomComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_SelectedDate = New System.Windows.Forms.Label()
        Me.btn_Apply = New System.Windows.Forms.Button()
        Me.lbl_proPer = New System.Windows.Forms.Label()
        Me.pro_Export = New System.Windows.Forms.ProgressBar()
        Me.pnlExport = New System.Windows.Forms.Panel()
        CType(Me.dgv_Attendance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        Me.pnlExport.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgv_Attendance
        '
        Me.dgv_Attendance.AllowUserToAddRows = False
        Me.dgv_Attendance.AllowUserToDeleteRows = False
        Me.dgv_Attendance.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Attendance.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Attendance.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Attendance.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Attendance.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Attendance.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Attendance.GridDateFormat = Nothing
        Me.dgv_Attendance.Location = New System.Drawing.Point(1, 90)
        Me.dgv_Attendance.Name = "dgv_Attendance"
        Me.dgv_Attendance.RowHeadersVisible = False
        Me.dgv_Attendance.Size = New System.Drawing.Size(998, 459)
        Me.dgv_Attendance.TabIndex = 0
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Export)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(1000, 35)
        Me.pnl_Header.TabIndex = 238
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(4, 7)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(141, 19)
        Me.lbl_Header.TabIndex = 8
        Me.lbl_Header.Text = "Add Manual Punch"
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
        Me.btn_Exit.Location = New System.Drawing.Point(916, 2)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'btn_Export
        '
        Me.btn_Export.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Export.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Export.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Export.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Export.ForeColor = System.Drawing.Color.White
        Me.btn_Export.Image = My.Resources.Resources.import_export_icon
        Me.btn_Export.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Export.Location = New System.Drawing.Point(834, 2)
        Me.btn_Export.Name = "btn_Export"
        Me.btn_Export.Size = New System.Drawing.Size(80, 30)
        Me.btn_Export.TabIndex = 251
        Me.btn_Export.Text = "&Export"
        Me.btn_Export.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Export.UseVisualStyleBackColor = False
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
        Me.btn_Save.Location = New System.Drawing.Point(752, 2)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'dtp_InTime
        '
        Me.dtp_InTime.CustomFormat = "HH:mm:ss"
        Me.dtp_InTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_InTime.Location = New System.Drawing.Point(60, 66)
        Me.dtp_InTime.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_InTime.Name = "dtp_InTime"
        Me.dtp_InTime.ShowUpDown = True
        Me.dtp_InTime.Size = New System.Drawing.Size(74, 21)
        Me.dtp_InTime.TabIndex = 244
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(4, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 16)
        Me.Label2.TabIndex = 243
        Me.Label2.Text = "In Time"
        '
        'dtp_OutTime
        '
        Me.dtp_OutTime.CustomFormat = "HH:mm:ss"
        Me.dtp_OutTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_OutTime.Location = New System.Drawing.Point(205, 66)
        Me.dtp_OutTime.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_OutTime.Name = "dtp_OutTime"
        Me.dtp_OutTime.ShowUpDown = True
        Me.dtp_OutTime.Size = New System.Drawing.Size(74, 21)
        Me.dtp_OutTime.TabIndex = 246
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(137, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 16)
        Me.Label1.TabIndex = 245
        Me.Label1.Text = "Out Time"
        '
        'cboDeviceName
        '
        Me.cboDeviceName.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboDeviceName.ArrowColor = System.Drawing.Color.Black
        Me.cboDeviceName.BindedControl = CType(resources.GetObject("cboDeviceName.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.cboDeviceName.BorderStyle = CustomComboBox.TipiBordi.Blu
        Me.cboDeviceName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboDeviceName.ColumnNum = 4
        Me.cboDeviceName.ColumnWidth = "100; 100;100;0"
        Me.cboDeviceName.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboDeviceName.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboDeviceName.DisabledBackColor = System.Drawing.Color.White
        Me.cboDeviceName.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboDeviceName.DisabledForeColor = System.Drawing.Color.Black
        Me.cboDeviceName.DisplayMember = "Text"
        Me.cboDeviceName.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboDeviceName.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cboDeviceName.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboDeviceName.DropDownForeColor = System.Drawing.Color.Black
        Me.cboDeviceName.DropDownStyle = CustomComboBox.CustomDropDownStyle.Standard
        Me.cboDeviceName.DropDownWidth = 372
        Me.cboDeviceName.GridLineColor = System.Drawing.Color.Black
        Me.cboDeviceName.GridLineHorizontal = True
        Me.cboDeviceName.GridLineVertical = True
        Me.cboDeviceName.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cboDeviceName.HighlightBorderOnMouseEvents = True
        Me.cboDeviceName.LoadingType = CustomComboBox.CaricamentoCombo.Stringa
        Me.cboDeviceName.Location = New System.Drawing.Point(482, 63)
        Me.cboDeviceName.ManagingFastMouseMoving = True
        Me.cboDeviceName.ManagingFastMouseMovingInterval = 30
        Me.cboDeviceName.Name = "cboDeviceName"
        Me.cboDeviceName.NormalBorderColor = System.Drawing.Color.Black
        Me.cboDeviceName.SelectedItem = Nothing
        Me.cboDeviceName.SelectedValue = Nothing
        Me.cboDeviceName.Size = New System.Drawing.Size(372, 22)
        Me.cboDeviceName.TabIndex = 248
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(436, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 16)
        Me.Label3.TabIndex = 247
        Me.Label3.Text = "Device"
        '
        'lbl_SelectedDate
        '
        Me.lbl_SelectedDate.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.lbl_SelectedDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SelectedDate.Location = New System.Drawing.Point(2, 36)
        Me.lbl_SelectedDate.Name = "lbl_SelectedDate"
        Me.lbl_SelectedDate.Size = New System.Drawing.Size(995, 23)
        Me.lbl_SelectedDate.TabIndex = 249
        Me.lbl_SelectedDate.Text = "Selected Date"
        Me.lbl_SelectedDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Apply
        '
        Me.btn_Apply.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Apply.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Apply.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Apply.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Apply.ForeColor = System.Drawing.Color.White
        Me.btn_Apply.Image = My.Resources.Resources.Ok_icon
        Me.btn_Apply.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Apply.Location = New System.Drawing.Point(287, 59)
        Me.btn_Apply.Name = "btn_Apply"
        Me.btn_Apply.Size = New System.Drawing.Size(143, 30)
        Me.btn_Apply.TabIndex = 250
        Me.btn_Apply.Text = "&Apply To All Employee"
        Me.btn_Apply.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Apply.UseVisualStyleBackColor = False
        '
        'lbl_proPer
        '
        Me.lbl_proPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_proPer.AutoSize = True
        Me.lbl_proPer.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.lbl_proPer.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_proPer.ForeColor = System.Drawing.Color.Navy
        Me.lbl_proPer.Location = New System.Drawing.Point(278, 22)
        Me.lbl_proPer.Name = "lbl_proPer"
        Me.lbl_proPer.Size = New System.Drawing.Size(20, 16)
        Me.lbl_proPer.TabIndex = 253
        Me.lbl_proPer.Text = "%"
        Me.lbl_proPer.Visible = False
        '
        'pro_Export
        '
        Me.pro_Export.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pro_Export.ForeColor = System.Drawing.Color.Green
        Me.pro_Export.Location = New System.Drawing.Point(38, 21)
        Me.pro_Export.Name = "pro_Export"
        Me.pro_Export.Size = New System.Drawing.Size(227, 19)
        Me.pro_Export.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pro_Export.TabIndex = 252
        Me.pro_Export.Visible = False
        '
        'pnlExport
        '
        Me.pnlExport.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.pnlExport.Controls.Add(Me.pro_Export)
        Me.pnlExport.Controls.Add(Me.lbl_proPer)
        Me.pnlExport.Location = New System.Drawing.Point(333, 261)
        Me.pnlExport.Name = "pnlExport"
        Me.pnlExport.Size = New System.Drawing.Size(335, 64)
        Me.pnlExport.TabIndex = 258
        Me.pnlExport.Visible = False
        '
        'frmAddManual_Punch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 550)
        Me.Controls.Add(Me.pnlExport)
        Me.Controls.Add(Me.btn_Apply)
        Me.Controls.Add(Me.lbl_SelectedDate)
        Me.Controls.Add(Me.cboDeviceName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtp_OutTime)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtp_InTime)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.dgv_Attendance)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frmAddManual_Punch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Manual Punch"
        CType(Me.dgv_Attendance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.pnlExport.ResumeLayout(False)
        Me.pnlExport.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgv_Attendance As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents dtp_InTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtp_OutTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboDeviceName As CustomComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_SelectedDate As System.Windows.Forms.Label
    Friend WithEvents btn_Apply As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Export As System.Windows.Forms.Button
    Friend WithEvents lbl_proPer As System.Windows.Forms.Label
    Friend WithEvents pro_Export As System.Windows.Forms.ProgressBar
    Friend WithEvents pnlExport As System.Windows.Forms.Panel
End Class
