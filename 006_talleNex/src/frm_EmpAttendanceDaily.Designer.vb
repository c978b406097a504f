<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_EmpAttendanceDaily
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
        Me.components = New System.ComponentModel.Container
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.btn_Delete = New System.Windows.Forms.Button
        Me.lbl_Header = New System.Windows.Forms.Label
        Me.btn_Exit = New System.Windows.Forms.Button
        Me.btn_Save = New System.Windows.Forms.Button
        Me.lbl_SelectedDate = New System.Windows.Forms.Label
        Me.dgv_Attendance = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.chk_All = New System.Windows.Forms.CheckBox
        Me.ContextMenuStripLeave = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AssignLeaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AssignOnDutyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteLeaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteODToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_Attendance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripLeave.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Delete)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(970, 36)
        Me.pnl_Header.TabIndex = 239
        '
        'btn_Delete
        '
        Me.btn_Delete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Delete.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Delete.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Delete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Delete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Delete.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Delete.ForeColor = System.Drawing.Color.White
        Me.btn_Delete.Image = My.Resources.Resources.cross_script
        Me.btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Delete.Location = New System.Drawing.Point(803, 2)
        Me.btn_Delete.Name = "btn_Delete"
        Me.btn_Delete.Size = New System.Drawing.Size(80, 30)
        Me.btn_Delete.TabIndex = 256
        Me.btn_Delete.Text = "&Delete"
        Me.btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Delete.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(6, 9)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(144, 14)
        Me.lbl_Header.TabIndex = 8
        Me.lbl_Header.Text = "Date Wise Attendance"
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
        Me.btn_Exit.Location = New System.Drawing.Point(885, 2)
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
        Me.btn_Save.Location = New System.Drawing.Point(721, 2)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'lbl_SelectedDate
        '
        Me.lbl_SelectedDate.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.lbl_SelectedDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_SelectedDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SelectedDate.Location = New System.Drawing.Point(1, 37)
        Me.lbl_SelectedDate.Name = "lbl_SelectedDate"
        Me.lbl_SelectedDate.Size = New System.Drawing.Size(968, 29)
        Me.lbl_SelectedDate.TabIndex = 250
        Me.lbl_SelectedDate.Text = "  Selected Date"
        Me.lbl_SelectedDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.dgv_Attendance.Location = New System.Drawing.Point(1, 66)
        Me.dgv_Attendance.Name = "dgv_Attendance"
        Me.dgv_Attendance.RowHeadersVisible = False
        Me.dgv_Attendance.Size = New System.Drawing.Size(968, 453)
        Me.dgv_Attendance.TabIndex = 0
        '
        'chk_All
        '
        Me.chk_All.AutoSize = True
        Me.chk_All.BackColor = System.Drawing.Color.Black
        Me.chk_All.Checked = True
        Me.chk_All.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_All.ForeColor = System.Drawing.Color.White
        Me.chk_All.Location = New System.Drawing.Point(10, 70)
        Me.chk_All.Name = "chk_All"
        Me.chk_All.Size = New System.Drawing.Size(38, 18)
        Me.chk_All.TabIndex = 257
        Me.chk_All.Text = "All"
        Me.chk_All.UseVisualStyleBackColor = False
        Me.chk_All.Visible = False
        '
        'ContextMenuStripLeave
        '
        Me.ContextMenuStripLeave.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AssignLeaveToolStripMenuItem, Me.AssignOnDutyToolStripMenuItem, Me.DeleteLeaveToolStripMenuItem, Me.DeleteODToolStripMenuItem})
        Me.ContextMenuStripLeave.Name = "ContextMenuStrip1"
        Me.ContextMenuStripLeave.Size = New System.Drawing.Size(157, 92)
        '
        'AssignLeaveToolStripMenuItem
        '
        Me.AssignLeaveToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AssignLeaveToolStripMenuItem.Image = My.Resources.Resources.leventry
        Me.AssignLeaveToolStripMenuItem.Name = "AssignLeaveToolStripMenuItem"
        Me.AssignLeaveToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.AssignLeaveToolStripMenuItem.Text = "Assign Leave"
        '
        'AssignOnDutyToolStripMenuItem
        '
        Me.AssignOnDutyToolStripMenuItem.Image = My.Resources.Resources.atten
        Me.AssignOnDutyToolStripMenuItem.Name = "AssignOnDutyToolStripMenuItem"
        Me.AssignOnDutyToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.AssignOnDutyToolStripMenuItem.Text = "Assign On Duty"
        '
        'DeleteLeaveToolStripMenuItem
        '
        Me.DeleteLeaveToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteLeaveToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.DeleteLeaveToolStripMenuItem.Name = "DeleteLeaveToolStripMenuItem"
        Me.DeleteLeaveToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.DeleteLeaveToolStripMenuItem.Text = "Delete Leave"
        '
        'DeleteODToolStripMenuItem
        '
        Me.DeleteODToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.DeleteODToolStripMenuItem.Name = "DeleteODToolStripMenuItem"
        Me.DeleteODToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.DeleteODToolStripMenuItem.Text = "Delete On Duty"
        '
        'frm_EmpAttendanceDaily
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(970, 520)
        Me.Controls.Add(Me.chk_All)
        Me.Controls.Add(Me.dgv_Attendance)
        Me.Controls.Add(Me.lbl_SelectedDate)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_EmpAttendanceDaily"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_EmpAttendanceDaily"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_Attendance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripLeave.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_SelectedDate As System.Windows.Forms.Label
    Friend WithEvents dgv_Attendance As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents btn_Delete As System.Windows.Forms.Button
    Friend WithEvents chk_All As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenuStripLeave As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AssignLeaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AssignOnDutyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteLeaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteODToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
