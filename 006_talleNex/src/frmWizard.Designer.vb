<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWizard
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
        Me.pnl_header1 = New System.Windows.Forms.Panel()
        Me.btn_next = New System.Windows.Forms.Button()
        Me.btn_back = New System.Windows.Forms.Button()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.TabControlWizard = New System.Windows.Forms.TabControl()
        Me.TabPage_company = New System.Windows.Forms.TabPage()
        Me.pnl_Company = New System.Windows.Forms.Panel()
        Me.TabPage_Branch = New System.Windows.Forms.TabPage()
        Me.pnl_Branch = New System.Windows.Forms.Panel()
        Me.TabPage_Department = New System.Windows.Forms.TabPage()
        Me.pnl_Department = New System.Windows.Forms.Panel()
        Me.TabPage_Designation = New System.Windows.Forms.TabPage()
        Me.pnl_Designation = New System.Windows.Forms.Panel()
        Me.TabPage_Grade = New System.Windows.Forms.TabPage()
        Me.pnl_Grade = New System.Windows.Forms.Panel()
        Me.TabPage_Shift = New System.Windows.Forms.TabPage()
        Me.pnl_Shift = New System.Windows.Forms.Panel()
        Me.TabPage_shiftGroup = New System.Windows.Forms.TabPage()
        Me.pnl_ShiftGroup = New System.Windows.Forms.Panel()
        Me.TabPage_EmpGroup = New System.Windows.Forms.TabPage()
        Me.pnl_EmpGroup = New System.Windows.Forms.Panel()
        Me.TabPage_Device = New System.Windows.Forms.TabPage()
        Me.pnl_Device = New System.Windows.Forms.Panel()
        Me.pnl_header = New System.Windows.Forms.Panel()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.pnl_header1.SuspendLayout()
        Me.TabControlWizard.SuspendLayout()
        Me.TabPage_company.SuspendLayout()
        Me.TabPage_Branch.SuspendLayout()
        Me.TabPage_Department.SuspendLayout()
        Me.TabPage_Designation.SuspendLayout()
        Me.TabPage_Grade.SuspendLayout()
        Me.TabPage_Shift.SuspendLayout()
        Me.TabPage_shiftGroup.SuspendLayout()
        Me.TabPage_EmpGroup.SuspendLayout()
        Me.TabPage_Device.SuspendLayout()
        Me.pnl_header.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_header1
        '
        Me.pnl_header1.BackColor = System.Drawing.Color.Teal
        Me.pnl_header1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl_header1.Controls.Add(Me.btn_next)
        Me.pnl_header1.Controls.Add(Me.btn_back)
        Me.pnl_header1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnl_header1.Location = New System.Drawing.Point(2, 690)
        Me.pnl_header1.Name = "pnl_header1"
        Me.pnl_header1.Size = New System.Drawing.Size(946, 38)
        Me.pnl_header1.TabIndex = 9
        '
        'btn_next
        '
        Me.btn_next.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_next.BackColor = System.Drawing.Color.Transparent
        Me.btn_next.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_next.FlatAppearance.BorderSize = 2
        Me.btn_next.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_next.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_next.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_next.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_next.ForeColor = System.Drawing.Color.Black
        Me.btn_next.Image = My.Resources.Resources.Button_Next_icon
        Me.btn_next.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_next.Location = New System.Drawing.Point(761, 5)
        Me.btn_next.Name = "btn_next"
        Me.btn_next.Size = New System.Drawing.Size(90, 30)
        Me.btn_next.TabIndex = 5
        Me.btn_next.Text = "&Next"
        Me.btn_next.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_next.UseVisualStyleBackColor = False
        '
        'btn_back
        '
        Me.btn_back.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_back.BackColor = System.Drawing.Color.Transparent
        Me.btn_back.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_back.FlatAppearance.BorderSize = 2
        Me.btn_back.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_back.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_back.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_back.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_back.ForeColor = System.Drawing.Color.Black
        Me.btn_back.Image = My.Resources.Resources.Button_Previous_icon__1_
        Me.btn_back.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_back.Location = New System.Drawing.Point(852, 5)
        Me.btn_back.Name = "btn_back"
        Me.btn_back.Size = New System.Drawing.Size(90, 30)
        Me.btn_back.TabIndex = 6
        Me.btn_back.Text = "&Back"
        Me.btn_back.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_back.UseVisualStyleBackColor = False
        '
        'pnlMain
        '
        Me.pnlMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(2, 2)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(946, 726)
        Me.pnlMain.TabIndex = 8
        '
        'TabControlWizard
        '
        Me.TabControlWizard.Controls.Add(Me.TabPage_company)
        Me.TabControlWizard.Controls.Add(Me.TabPage_Branch)
        Me.TabControlWizard.Controls.Add(Me.TabPage_Department)
        Me.TabControlWizard.Controls.Add(Me.TabPage_Designation)
        Me.TabControlWizard.Controls.Add(Me.TabPage_Grade)
        Me.TabControlWizard.Controls.Add(Me.TabPage_Shift)
        Me.TabControlWizard.Controls.Add(Me.TabPage_shiftGroup)
        Me.TabControlWizard.Controls.Add(Me.TabPage_EmpGroup)
        Me.TabControlWizard.Controls.Add(Me.TabPage_Device)
        Me.TabControlWizard.Location = New System.Drawing.Point(0, 23)
        Me.TabControlWizard.Name = "TabControlWizard"
        Me.TabControlWizard.SelectedIndex = 0
        Me.TabControlWizard.Size = New System.Drawing.Size(949, 669)
        Me.TabControlWizard.TabIndex = 0
        '
        'TabPage_company
        '
        Me.TabPage_company.Controls.Add(Me.pnl_Company)
        Me.TabPage_company.Location = New System.Drawing.Point(4, 23)
        Me.TabPage_company.Name = "TabPage_company"
        Me.TabPage_company.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_company.Size = New System.Drawing.Size(941, 642)
        Me.TabPage_company.TabIndex = 0
        Me.TabPage_company.UseVisualStyleBackColor = True
        '
        'pnl_Company
        '
        Me.pnl_Company.BackColor = System.Drawing.Color.PaleTurquoise
        Me.pnl_Company.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl_Company.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Company.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Company.Location = New System.Drawing.Point(3, 3)
        Me.pnl_Company.Name = "pnl_Company"
        Me.pnl_Company.Size = New System.Drawing.Size(935, 636)
        Me.pnl_Company.TabIndex = 0
        '
        'TabPage_Branch
        '
        Me.TabPage_Branch.Controls.Add(Me.pnl_Branch)
        Me.TabPage_Branch.Location = New System.Drawing.Point(4, 23)
        Me.TabPage_Branch.Name = "TabPage_Branch"
        Me.TabPage_Branch.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Branch.Size = New System.Drawing.Size(941, 642)
        Me.TabPage_Branch.TabIndex = 1
        Me.TabPage_Branch.UseVisualStyleBackColor = True
        '
        'pnl_Branch
        '
        Me.pnl_Branch.BackColor = System.Drawing.Color.PaleTurquoise
        Me.pnl_Branch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl_Branch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Branch.Location = New System.Drawing.Point(3, 3)
        Me.pnl_Branch.Name = "pnl_Branch"
        Me.pnl_Branch.Size = New System.Drawing.Size(935, 636)
        Me.pnl_Branch.TabIndex = 1
        '
        'TabPage_Department
        '
        Me.TabPage_Department.Controls.Add(Me.pnl_Department)
        Me.TabPage_Department.Location = New System.Drawing.Point(4, 23)
        Me.TabPage_Department.Name = "TabPage_Department"
        Me.TabPage_Department.Size = New System.Drawing.Size(941, 642)
        Me.TabPage_Department.TabIndex = 5
        Me.TabPage_Department.UseVisualStyleBackColor = True
        '
        'pnl_Department
        '
        Me.pnl_Department.BackColor = System.Drawing.Color.PaleTurquoise
        Me.pnl_Department.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl_Department.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Department.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Department.Name = "pnl_Department"
        Me.pnl_Department.Size = New System.Drawing.Size(941, 642)
        Me.pnl_Department.TabIndex = 1
        '
        'TabPage_Designation
        '
        Me.TabPage_Designation.Controls.Add(Me.pnl_Designation)
        Me.TabPage_Designation.Location = New System.Drawing.Point(4, 23)
        Me.TabPage_Designation.Name = "TabPage_Designation"
        Me.TabPage_Designation.Size = New System.Drawing.Size(941, 642)
        Me.TabPage_Designation.TabIndex = 6
        Me.TabPage_Designation.UseVisualStyleBackColor = True
        '
        'pnl_Designation
        '
        Me.pnl_Designation.BackColor = System.Drawing.Color.PaleTurquoise
        Me.pnl_Designation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl_Designation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Designation.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Designation.Name = "pnl_Designation"
        Me.pnl_Designation.Size = New System.Drawing.Size(941, 642)
        Me.pnl_Designation.TabIndex = 1
        '
        'TabPage_Grade
        '
        Me.TabPage_Grade.Controls.Add(Me.pnl_Grade)
        Me.TabPage_Grade.Location = New System.Drawing.Point(4, 23)
        Me.TabPage_Grade.Name = "TabPage_Grade"
        Me.TabPage_Grade.Size = New System.Drawing.Size(941, 642)
        Me.TabPage_Grade.TabIndex = 7
        Me.TabPage_Grade.UseVisualStyleBackColor = True
        '
        'pnl_Grade
        '
        Me.pnl_Grade.BackColor = System.Drawing.Color.PaleTurquoise
        Me.pnl_Grade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl_Grade.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Grade.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Grade.Name = "pnl_Grade"
        Me.pnl_Grade.Size = New System.Drawing.Size(941, 642)
        Me.pnl_Grade.TabIndex = 1
        '
        'TabPage_Shift
        '
        Me.TabPage_Shift.Controls.Add(Me.pnl_Shift)
        Me.TabPage_Shift.Location = New System.Drawing.Point(4, 23)
        Me.TabPage_Shift.Name = "TabPage_Shift"
        Me.TabPage_Shift.Size = New System.Drawing.Size(941, 642)
        Me.TabPage_Shift.TabIndex = 2
        Me.TabPage_Shift.UseVisualStyleBackColor = True
        '
        'pnl_Shift
        '
        Me.pnl_Shift.BackColor = System.Drawing.Color.PaleTurquoise
        Me.pnl_Shift.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl_Shift.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Shift.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Shift.Name = "pnl_Shift"
        Me.pnl_Shift.Size = New System.Drawing.Size(941, 642)
        Me.pnl_Shift.TabIndex = 2
        '
        'TabPage_shiftGroup
        '
        Me.TabPage_shiftGroup.Controls.Add(Me.pnl_ShiftGroup)
        Me.TabPage_shiftGroup.Location = New System.Drawing.Point(4, 23)
        Me.TabPage_shiftGroup.Name = "TabPage_shiftGroup"
        Me.TabPage_shiftGroup.Size = New System.Drawing.Size(941, 642)
        Me.TabPage_shiftGroup.TabIndex = 4
        Me.TabPage_shiftGroup.UseVisualStyleBackColor = True
        '
        'pnl_ShiftGroup
        '
        Me.pnl_ShiftGroup.BackColor = System.Drawing.Color.PaleTurquoise
        Me.pnl_ShiftGroup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl_ShiftGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_ShiftGroup.Location = New System.Drawing.Point(0, 0)
        Me.pnl_ShiftGroup.Name = "pnl_ShiftGroup"
        Me.pnl_ShiftGroup.Size = New System.Drawing.Size(941, 642)
        Me.pnl_ShiftGroup.TabIndex = 4
        '
        'TabPage_EmpGroup
        '
        Me.TabPage_EmpGroup.Controls.Add(Me.pnl_EmpGroup)
        Me.TabPage_EmpGroup.Location = New System.Drawing.Point(4, 23)
        Me.TabPage_EmpGroup.Name = "TabPage_EmpGroup"
        Me.TabPage_EmpGroup.Size = New System.Drawing.Size(941, 642)
        Me.TabPage_EmpGroup.TabIndex = 3
        Me.TabPage_EmpGroup.UseVisualStyleBackColor = True
        '
        'pnl_EmpGroup
        '
        Me.pnl_EmpGroup.AutoScroll = True
        Me.pnl_EmpGroup.BackColor = System.Drawing.Color.PaleTurquoise
        Me.pnl_EmpGroup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl_EmpGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_EmpGroup.Location = New System.Drawing.Point(0, 0)
        Me.pnl_EmpGroup.Name = "pnl_EmpGroup"
        Me.pnl_EmpGroup.Size = New System.Drawing.Size(941, 642)
        Me.pnl_EmpGroup.TabIndex = 3
        '
        'TabPage_Device
        '
        Me.TabPage_Device.Controls.Add(Me.pnl_Device)
        Me.TabPage_Device.Location = New System.Drawing.Point(4, 23)
        Me.TabPage_Device.Name = "TabPage_Device"
        Me.TabPage_Device.Size = New System.Drawing.Size(941, 642)
        Me.TabPage_Device.TabIndex = 8
        Me.TabPage_Device.UseVisualStyleBackColor = True
        '
        'pnl_Device
        '
        Me.pnl_Device.BackColor = System.Drawing.Color.PaleTurquoise
        Me.pnl_Device.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl_Device.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Device.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Device.Name = "pnl_Device"
        Me.pnl_Device.Size = New System.Drawing.Size(941, 642)
        Me.pnl_Device.TabIndex = 2
        '
        'pnl_header
        '
        Me.pnl_header.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnl_header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl_header.Controls.Add(Me.btnExit)
        Me.pnl_header.Controls.Add(Me.PictureBox1)
        Me.pnl_header.Controls.Add(Me.lbl_Header)
        Me.pnl_header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_header.ForeColor = System.Drawing.Color.Black
        Me.pnl_header.Location = New System.Drawing.Point(2, 2)
        Me.pnl_header.Name = "pnl_header"
        Me.pnl_header.Size = New System.Drawing.Size(946, 44)
        Me.pnl_header.TabIndex = 7
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackColor = System.Drawing.Color.Transparent
        Me.btnExit.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnExit.FlatAppearance.BorderSize = 2
        Me.btnExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.Black
        Me.btnExit.Image = My.Resources.Resources.cross
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(915, 0)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(30, 30)
        Me.btnExit.TabIndex = 54
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.OD_Logo
        Me.PictureBox1.Location = New System.Drawing.Point(-1, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(144, 43)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 53
        Me.PictureBox1.TabStop = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Header.Font = New System.Drawing.Font("Segoe Print", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(556, 3)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(339, 37)
        Me.lbl_Header.TabIndex = 51
        Me.lbl_Header.Text = "Mandatory data configuration"
        '
        'frmWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.PaleTurquoise
        Me.ClientSize = New System.Drawing.Size(950, 730)
        Me.Controls.Add(Me.pnl_header)
        Me.Controls.Add(Me.TabControlWizard)
        Me.Controls.Add(Me.pnl_header1)
        Me.Controls.Add(Me.pnlMain)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmWizard"
        Me.Opacity = 0.95R
        Me.Padding = New System.Windows.Forms.Padding(2)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmWizard"
        Me.pnl_header1.ResumeLayout(False)
        Me.TabControlWizard.ResumeLayout(False)
        Me.TabPage_company.ResumeLayout(False)
        Me.TabPage_Branch.ResumeLayout(False)
        Me.TabPage_Department.ResumeLayout(False)
        Me.TabPage_Designation.ResumeLayout(False)
        Me.TabPage_Grade.ResumeLayout(False)
        Me.TabPage_Shift.ResumeLayout(False)
        Me.TabPage_shiftGroup.ResumeLayout(False)
        Me.TabPage_EmpGroup.ResumeLayout(False)
        Me.TabPage_Device.ResumeLayout(False)
        Me.pnl_header.ResumeLayout(False)
        Me.pnl_header.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControlWizard As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_company As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_Branch As System.Windows.Forms.TabPage
    Friend WithEvents btn_next As System.Windows.Forms.Button
    Friend WithEvents TabPage_Shift As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_EmpGroup As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_shiftGroup As System.Windows.Forms.TabPage
    Friend WithEvents pnl_Company As System.Windows.Forms.Panel
    Friend WithEvents btn_back As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnl_Branch As System.Windows.Forms.Panel
    Friend WithEvents pnl_Shift As System.Windows.Forms.Panel
    Friend WithEvents pnl_EmpGroup As System.Windows.Forms.Panel
    Friend WithEvents pnl_ShiftGroup As System.Windows.Forms.Panel
    Friend WithEvents TabPage_Department As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_Designation As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_Grade As System.Windows.Forms.TabPage
    Friend WithEvents pnl_Department As System.Windows.Forms.Panel
    Friend WithEvents pnl_Designation As System.Windows.Forms.Panel
    Friend WithEvents pnl_Grade As System.Windows.Forms.Panel
    Friend WithEvents TabPage_Device As System.Windows.Forms.TabPage
    Friend WithEvents pnl_Device As System.Windows.Forms.Panel
    Friend WithEvents pnl_header As System.Windows.Forms.Panel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnl_header1 As System.Windows.Forms.Panel
    Friend WithEvents btnExit As System.Windows.Forms.Button
End Class
