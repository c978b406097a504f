<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_loan_advance_schedule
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_loan_advance_schedule))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_EmpName = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.dgv_schedule = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.CMS_advanceMaster = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddAltDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_against_tran = New System.Windows.Forms.Label()
        Me.ddl_against_tran = New CustomComboBox()
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_schedule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS_advanceMaster.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_EmpName)
        Me.pnl_Header.Controls.Add(Me.Label21)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(790, 34)
        Me.pnl_Header.TabIndex = 5
        '
        'lbl_EmpName
        '
        Me.lbl_EmpName.ForeColor = System.Drawing.Color.Chartreuse
        Me.lbl_EmpName.Location = New System.Drawing.Point(326, 9)
        Me.lbl_EmpName.Name = "lbl_EmpName"
        Me.lbl_EmpName.Size = New System.Drawing.Size(292, 14)
        Me.lbl_EmpName.TabIndex = 139
        Me.lbl_EmpName.Text = "lbl"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Chartreuse
        Me.Label21.Location = New System.Drawing.Point(252, 9)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(74, 14)
        Me.Label21.TabIndex = 138
        Me.Label21.Text = "Emp Name :"
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 7)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(213, 19)
        Me.lbl_Header.TabIndex = 53
        Me.lbl_Header.Text = "Loan/Advance Re-scheduling"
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
        Me.btn_Exit.Location = New System.Drawing.Point(706, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 19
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
        Me.btn_Save.Location = New System.Drawing.Point(624, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 18
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'dgv_schedule
        '
        Me.dgv_schedule.AllowUserToAddRows = False
        Me.dgv_schedule.AllowUserToDeleteRows = False
        Me.dgv_schedule.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_schedule.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_schedule.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_schedule.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_schedule.CellForeColor = System.Drawing.Color.Black
        Me.dgv_schedule.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_schedule.GridDateFormat = Nothing
        Me.dgv_schedule.Location = New System.Drawing.Point(2, 79)
        Me.dgv_schedule.Name = "dgv_schedule"
        Me.dgv_schedule.RowHeadersVisible = False
        Me.dgv_schedule.Size = New System.Drawing.Size(787, 387)
        Me.dgv_schedule.TabIndex = 232
        '
        'CMS_advanceMaster
        '
        Me.CMS_advanceMaster.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddAltDToolStripMenuItem, Me.DeleteToolStripMenuItem})
        Me.CMS_advanceMaster.Name = "CMS_Master"
        Me.CMS_advanceMaster.Size = New System.Drawing.Size(108, 48)
        '
        'AddAltDToolStripMenuItem
        '
        Me.AddAltDToolStripMenuItem.Name = "AddAltDToolStripMenuItem"
        Me.AddAltDToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.AddAltDToolStripMenuItem.Text = "Add"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'lbl_against_tran
        '
        Me.lbl_against_tran.AutoSize = True
        Me.lbl_against_tran.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_against_tran.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_against_tran.Location = New System.Drawing.Point(12, 50)
        Me.lbl_against_tran.Name = "lbl_against_tran"
        Me.lbl_against_tran.Size = New System.Drawing.Size(76, 14)
        Me.lbl_against_tran.TabIndex = 233
        Me.lbl_against_tran.Text = "Against Tran"
        '
        'ddl_against_tran
        '
        Me.ddl_against_tran.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_against_tran.ArrowColor = System.Drawing.Color.Black
        Me.ddl_against_tran.BindedControl = CType(resources.GetObject("ddl_against_tran.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_against_tran.BorderStyle = CustomComboBox.TipiBordi.Flat
        Me.ddl_against_tran.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_against_tran.ColumnNum = 4
        Me.ddl_against_tran.ColumnWidth = "100; 100;100; 0"
        Me.ddl_against_tran.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_against_tran.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_against_tran.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_against_tran.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_against_tran.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_against_tran.DisplayMember = "Text"
        Me.ddl_against_tran.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_against_tran.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_against_tran.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_against_tran.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_against_tran.DropDownHeight = 100
        Me.ddl_against_tran.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_against_tran.DropDownWidth = 320
        Me.ddl_against_tran.GridLineColor = System.Drawing.Color.Black
        Me.ddl_against_tran.GridLineHorizontal = True
        Me.ddl_against_tran.GridLineVertical = True
        Me.ddl_against_tran.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_against_tran.HighlightBorderOnMouseEvents = True
        Me.ddl_against_tran.IntegralHeight = False
        Me.ddl_against_tran.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        Me.ddl_against_tran.Location = New System.Drawing.Point(104, 50)
        Me.ddl_against_tran.ManagingFastMouseMoving = True
        Me.ddl_against_tran.ManagingFastMouseMovingInterval = 30
        Me.ddl_against_tran.Name = "ddl_against_tran"
        Me.ddl_against_tran.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_against_tran.SelectedItem = Nothing
        Me.ddl_against_tran.SelectedValue = Nothing
        Me.ddl_against_tran.Size = New System.Drawing.Size(327, 23)
        Me.ddl_against_tran.TabIndex = 249
        '
        'frm_loan_advance_schedule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(790, 467)
        Me.Controls.Add(Me.ddl_against_tran)
        Me.Controls.Add(Me.dgv_schedule)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.lbl_against_tran)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_loan_advance_schedule"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_loan_advance_schedule"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_schedule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS_advanceMaster.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_EmpName As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents dgv_schedule As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents CMS_advanceMaster As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddAltDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_against_tran As System.Windows.Forms.Label
    Friend WithEvents ddl_against_tran As CustomComboBox
End Class
