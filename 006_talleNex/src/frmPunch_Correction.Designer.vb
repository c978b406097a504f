<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPunch_Correction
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
        Me.dgv_Attendance = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.CMS_Master = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewAltNToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteAltDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_ShiftTime = New System.Windows.Forms.Label()
        Me.lbl_DateTo = New System.Windows.Forms.Label()
        Me.lbl_DateFrm = New System.Windows.Forms.Label()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Export = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.lbl_SelectedEmployee = New System.Windows.Forms.Label()
        Me.lbl_punchStatus = New System.Windows.Forms.Label()
        Me.ddl_punchType = New System.Windows.Forms.ComboBox()
        Me.pnl_Bottom = New System.Windows.Forms.Panel()
        Me.pnl_Export = New System.Windows.Forms.Panel()
        Me.pro_Export = New System.Windows.Forms.ProgressBar()
        Me.lbl_proPer = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtp_AutoTime = New System.Windows.Forms.DateTimePicker()
        Me.btn_AutoCorrect = New System.Windows.Forms.Button()
        Me.lbl_EntryMode = New System.Windows.Forms.Label()
        Me.ddl_EntryMode = New System.Windows.Forms.ComboBox()
        CType(Me.dgv_Attendance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS_Master.SuspendLayout()
        Me.pnl_Header.SuspendLayout()
        Me.pnl_Bottom.SuspendLayout()
        Me.pnl_Export.SuspendLayout()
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
        Me.dgv_Attendance.ContextMenuStrip = Me.CMS_Master
        Me.dgv_Attendance.GridDateFormat = Nothing
        Me.dgv_Attendance.Location = New System.Drawing.Point(2, 64)
        Me.dgv_Attendance.Name = "dgv_Attendance"
        Me.dgv_Attendance.RowHeadersVisible = False
        Me.dgv_Attendance.Size = New System.Drawing.Size(998, 464)
        Me.dgv_Attendance.TabIndex = 231
        '
        'CMS_Master
        '
        Me.CMS_Master.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewAltNToolStripMenuItem, Me.DeleteAltDToolStripMenuItem})
        Me.CMS_Master.Name = "CMS_Master"
        Me.CMS_Master.Size = New System.Drawing.Size(185, 48)
        '
        'NewAltNToolStripMenuItem
        '
        Me.NewAltNToolStripMenuItem.Image = My.Resources.Resources.plus
        Me.NewAltNToolStripMenuItem.Name = "NewAltNToolStripMenuItem"
        Me.NewAltNToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.NewAltNToolStripMenuItem.Text = "Add Punch            F9"
        '
        'DeleteAltDToolStripMenuItem
        '
        Me.DeleteAltDToolStripMenuItem.Image = My.Resources.Resources.cross_script
        Me.DeleteAltDToolStripMenuItem.Name = "DeleteAltDToolStripMenuItem"
        Me.DeleteAltDToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.DeleteAltDToolStripMenuItem.Text = "Remove Punch    F10"
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_ShiftTime)
        Me.pnl_Header.Controls.Add(Me.lbl_DateTo)
        Me.pnl_Header.Controls.Add(Me.lbl_DateFrm)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Export)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(1000, 33)
        Me.pnl_Header.TabIndex = 237
        '
        'lbl_ShiftTime
        '
        Me.lbl_ShiftTime.AutoSize = True
        Me.lbl_ShiftTime.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ShiftTime.ForeColor = System.Drawing.Color.White
        Me.lbl_ShiftTime.Location = New System.Drawing.Point(601, 8)
        Me.lbl_ShiftTime.Name = "lbl_ShiftTime"
        Me.lbl_ShiftTime.Size = New System.Drawing.Size(0, 13)
        Me.lbl_ShiftTime.TabIndex = 257
        '
        'lbl_DateTo
        '
        Me.lbl_DateTo.AutoSize = True
        Me.lbl_DateTo.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DateTo.ForeColor = System.Drawing.Color.White
        Me.lbl_DateTo.Location = New System.Drawing.Point(473, 8)
        Me.lbl_DateTo.Name = "lbl_DateTo"
        Me.lbl_DateTo.Size = New System.Drawing.Size(0, 13)
        Me.lbl_DateTo.TabIndex = 256
        '
        'lbl_DateFrm
        '
        Me.lbl_DateFrm.AutoSize = True
        Me.lbl_DateFrm.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DateFrm.ForeColor = System.Drawing.Color.White
        Me.lbl_DateFrm.Location = New System.Drawing.Point(326, 8)
        Me.lbl_DateFrm.Name = "lbl_DateFrm"
        Me.lbl_DateFrm.Size = New System.Drawing.Size(0, 13)
        Me.lbl_DateFrm.TabIndex = 255
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(5, 9)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(167, 14)
        Me.lbl_Header.TabIndex = 246
        Me.lbl_Header.Text = "Machine Punch Correction"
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
        Me.btn_Exit.Location = New System.Drawing.Point(918, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'btn_Export
        '
        Me.btn_Export.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Export.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Export.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Export.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Export.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Export.ForeColor = System.Drawing.Color.White
        Me.btn_Export.Image = My.Resources.Resources.import_export_icon
        Me.btn_Export.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Export.Location = New System.Drawing.Point(836, 1)
        Me.btn_Export.Name = "btn_Export"
        Me.btn_Export.Size = New System.Drawing.Size(80, 30)
        Me.btn_Export.TabIndex = 254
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
        Me.btn_Save.Location = New System.Drawing.Point(754, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'lbl_SelectedEmployee
        '
        Me.lbl_SelectedEmployee.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.lbl_SelectedEmployee.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SelectedEmployee.Location = New System.Drawing.Point(3, 35)
        Me.lbl_SelectedEmployee.Name = "lbl_SelectedEmployee"
        Me.lbl_SelectedEmployee.Size = New System.Drawing.Size(998, 27)
        Me.lbl_SelectedEmployee.TabIndex = 238
        Me.lbl_SelectedEmployee.Text = "Selected Employee"
        Me.lbl_SelectedEmployee.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_punchStatus
        '
        Me.lbl_punchStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_punchStatus.AutoSize = True
        Me.lbl_punchStatus.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.lbl_punchStatus.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_punchStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_punchStatus.Location = New System.Drawing.Point(738, 42)
        Me.lbl_punchStatus.Name = "lbl_punchStatus"
        Me.lbl_punchStatus.Size = New System.Drawing.Size(118, 16)
        Me.lbl_punchStatus.TabIndex = 240
        Me.lbl_punchStatus.Text = "Show Punch Status"
        Me.lbl_punchStatus.Visible = False
        '
        'ddl_punchType
        '
        Me.ddl_punchType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_punchType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_punchType.FormattingEnabled = True
        Me.ddl_punchType.Items.AddRange(New Object() {"All Punch", "Missed Punch", "Complete Punch"})
        Me.ddl_punchType.Location = New System.Drawing.Point(859, 39)
        Me.ddl_punchType.Name = "ddl_punchType"
        Me.ddl_punchType.Size = New System.Drawing.Size(132, 22)
        Me.ddl_punchType.TabIndex = 239
        Me.ddl_punchType.Visible = False
        '
        'pnl_Bottom
        '
        Me.pnl_Bottom.BackColor = System.Drawing.Color.Transparent
        Me.pnl_Bottom.Controls.Add(Me.pnl_Export)
        Me.pnl_Bottom.Controls.Add(Me.Label3)
        Me.pnl_Bottom.Controls.Add(Me.Label2)
        Me.pnl_Bottom.Controls.Add(Me.dtp_AutoTime)
        Me.pnl_Bottom.Controls.Add(Me.btn_AutoCorrect)
        Me.pnl_Bottom.Location = New System.Drawing.Point(0, 528)
        Me.pnl_Bottom.Name = "pnl_Bottom"
        Me.pnl_Bottom.Size = New System.Drawing.Size(1162, 32)
        Me.pnl_Bottom.TabIndex = 241
        '
        'pnl_Export
        '
        Me.pnl_Export.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl_Export.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.pnl_Export.Controls.Add(Me.pro_Export)
        Me.pnl_Export.Controls.Add(Me.lbl_proPer)
        Me.pnl_Export.Location = New System.Drawing.Point(676, 1)
        Me.pnl_Export.Name = "pnl_Export"
        Me.pnl_Export.Size = New System.Drawing.Size(320, 29)
        Me.pnl_Export.TabIndex = 257
        Me.pnl_Export.Visible = False
        '
        'pro_Export
        '
        Me.pro_Export.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pro_Export.ForeColor = System.Drawing.Color.Green
        Me.pro_Export.Location = New System.Drawing.Point(15, 4)
        Me.pro_Export.Name = "pro_Export"
        Me.pro_Export.Size = New System.Drawing.Size(265, 20)
        Me.pro_Export.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pro_Export.TabIndex = 255
        Me.pro_Export.Visible = False
        '
        'lbl_proPer
        '
        Me.lbl_proPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_proPer.AutoSize = True
        Me.lbl_proPer.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.lbl_proPer.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_proPer.ForeColor = System.Drawing.Color.Navy
        Me.lbl_proPer.Location = New System.Drawing.Point(282, 5)
        Me.lbl_proPer.Name = "lbl_proPer"
        Me.lbl_proPer.Size = New System.Drawing.Size(20, 16)
        Me.lbl_proPer.TabIndex = 256
        Me.lbl_proPer.Text = "%"
        Me.lbl_proPer.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(2, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(997, 27)
        Me.Label3.TabIndex = 243
        Me.Label3.Text = "F9-> Add Punch  ||  F10-> Remove Punch"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(1, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(147, 16)
        Me.Label2.TabIndex = 241
        Me.Label2.Text = "Enter Auto Correct Time"
        '
        'dtp_AutoTime
        '
        Me.dtp_AutoTime.CustomFormat = "HH:mm"
        Me.dtp_AutoTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_AutoTime.Location = New System.Drawing.Point(182, 5)
        Me.dtp_AutoTime.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_AutoTime.Name = "dtp_AutoTime"
        Me.dtp_AutoTime.ShowUpDown = True
        Me.dtp_AutoTime.Size = New System.Drawing.Size(83, 22)
        Me.dtp_AutoTime.TabIndex = 242
        '
        'btn_AutoCorrect
        '
        Me.btn_AutoCorrect.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_AutoCorrect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_AutoCorrect.ForeColor = System.Drawing.Color.White
        Me.btn_AutoCorrect.Image = My.Resources.Resources.report__plus
        Me.btn_AutoCorrect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_AutoCorrect.Location = New System.Drawing.Point(287, 1)
        Me.btn_AutoCorrect.Name = "btn_AutoCorrect"
        Me.btn_AutoCorrect.Size = New System.Drawing.Size(127, 27)
        Me.btn_AutoCorrect.TabIndex = 2
        Me.btn_AutoCorrect.Text = "&Auto Correct"
        Me.btn_AutoCorrect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_AutoCorrect.UseVisualStyleBackColor = False
        '
        'lbl_EntryMode
        '
        Me.lbl_EntryMode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_EntryMode.AutoSize = True
        Me.lbl_EntryMode.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.lbl_EntryMode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_EntryMode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_EntryMode.Location = New System.Drawing.Point(522, 42)
        Me.lbl_EntryMode.Name = "lbl_EntryMode"
        Me.lbl_EntryMode.Size = New System.Drawing.Size(72, 16)
        Me.lbl_EntryMode.TabIndex = 243
        Me.lbl_EntryMode.Text = "Entry Mode"
        Me.lbl_EntryMode.Visible = False
        '
        'ddl_EntryMode
        '
        Me.ddl_EntryMode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_EntryMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_EntryMode.Enabled = False
        Me.ddl_EntryMode.FormattingEnabled = True
        Me.ddl_EntryMode.Items.AddRange(New Object() {"In Time/Out Time", "Raw Punch"})
        Me.ddl_EntryMode.Location = New System.Drawing.Point(597, 39)
        Me.ddl_EntryMode.Name = "ddl_EntryMode"
        Me.ddl_EntryMode.Size = New System.Drawing.Size(132, 22)
        Me.ddl_EntryMode.TabIndex = 242
        Me.ddl_EntryMode.Visible = False
        '
        'frmPunch_Correction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 561)
        Me.Controls.Add(Me.lbl_EntryMode)
        Me.Controls.Add(Me.ddl_EntryMode)
        Me.Controls.Add(Me.lbl_punchStatus)
        Me.Controls.Add(Me.ddl_punchType)
        Me.Controls.Add(Me.pnl_Bottom)
        Me.Controls.Add(Me.lbl_SelectedEmployee)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.dgv_Attendance)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frmPunch_Correction"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Machine Punch Correction"
        CType(Me.dgv_Attendance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS_Master.ResumeLayout(False)
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.pnl_Bottom.ResumeLayout(False)
        Me.pnl_Bottom.PerformLayout()
        Me.pnl_Export.ResumeLayout(False)
        Me.pnl_Export.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgv_Attendance As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_SelectedEmployee As System.Windows.Forms.Label
    Friend WithEvents btn_AutoCorrect As System.Windows.Forms.Button
    Friend WithEvents lbl_punchStatus As System.Windows.Forms.Label
    Friend WithEvents ddl_punchType As System.Windows.Forms.ComboBox
    Friend WithEvents pnl_Bottom As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtp_AutoTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents CMS_Master As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NewAltNToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteAltDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_Export As System.Windows.Forms.Button
    Friend WithEvents lbl_proPer As System.Windows.Forms.Label
    Friend WithEvents pro_Export As System.Windows.Forms.ProgressBar
    Friend WithEvents pnl_Export As System.Windows.Forms.Panel
    Friend WithEvents lbl_EntryMode As System.Windows.Forms.Label
    Friend WithEvents ddl_EntryMode As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_DateTo As System.Windows.Forms.Label
    Friend WithEvents lbl_DateFrm As System.Windows.Forms.Label
    Friend WithEvents lbl_ShiftTime As System.Windows.Forms.Label
End Class
