<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssignRoleToUser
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssignRoleToUser))
        Me.dgvUser = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.chkUser = New System.Windows.Forms.CheckBox()
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.btn_Remove = New System.Windows.Forms.Button()
        Me.btn_Assign = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ddl_RoleList = New CustomComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Timer_VidoHelp = New System.Windows.Forms.Timer(Me.components)
        CType(Me.dgvUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvUser
        '
        Me.dgvUser.AllowUserToAddRows = False
        Me.dgvUser.AllowUserToDeleteRows = False
        Me.dgvUser.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvUser.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvUser.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgvUser.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgvUser.CellForeColor = System.Drawing.Color.SeaShell
        Me.dgvUser.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvUser.GridDateFormat = Nothing
        Me.dgvUser.Location = New System.Drawing.Point(1, 24)
        Me.dgvUser.MultiSelect = False
        Me.dgvUser.Name = "dgvUser"
        Me.dgvUser.RowHeadersVisible = False
        Me.dgvUser.Size = New System.Drawing.Size(558, 292)
        Me.dgvUser.TabIndex = 7
        '
        'chkUser
        '
        Me.chkUser.AutoSize = True
        Me.chkUser.Location = New System.Drawing.Point(8, 29)
        Me.chkUser.Name = "chkUser"
        Me.chkUser.Size = New System.Drawing.Size(15, 14)
        Me.chkUser.TabIndex = 12
        Me.chkUser.UseVisualStyleBackColor = True
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Remove)
        Me.pnl_Header.Controls.Add(Me.btn_Assign)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(566, 33)
        Me.pnl_Header.TabIndex = 13
        '
        'btn_Remove
        '
        Me.btn_Remove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Remove.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Remove.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Remove.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Remove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Remove.ForeColor = System.Drawing.Color.White
        Me.btn_Remove.Image = My.Resources.Resources.delete
        Me.btn_Remove.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Remove.Location = New System.Drawing.Point(375, 1)
        Me.btn_Remove.Name = "btn_Remove"
        Me.btn_Remove.Size = New System.Drawing.Size(107, 30)
        Me.btn_Remove.TabIndex = 54
        Me.btn_Remove.Text = "&Remove Role"
        Me.btn_Remove.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Remove.UseVisualStyleBackColor = False
        '
        'btn_Assign
        '
        Me.btn_Assign.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Assign.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Assign.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Assign.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Assign.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Assign.ForeColor = System.Drawing.Color.White
        Me.btn_Assign.Image = My.Resources.Resources.Save_icon
        Me.btn_Assign.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Assign.Location = New System.Drawing.Point(276, 1)
        Me.btn_Assign.Name = "btn_Assign"
        Me.btn_Assign.Size = New System.Drawing.Size(97, 30)
        Me.btn_Assign.TabIndex = 53
        Me.btn_Assign.Text = "&Assign Role"
        Me.btn_Assign.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Assign.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(2, 8)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(133, 14)
        Me.lbl_Header.TabIndex = 52
        Me.lbl_Header.Text = "Assign Role To Users"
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
        Me.btn_Exit.Location = New System.Drawing.Point(484, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkUser)
        Me.GroupBox2.Controls.Add(Me.dgvUser)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 80)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(561, 319)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Select Users to Apply Role"
        '
        'ddl_RoleList
        '
        Me.ddl_RoleList.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_RoleList.ArrowColor = System.Drawing.Color.Black
        Me.ddl_RoleList.BindedControl = CType(resources.GetObject("ddl_RoleList.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.ddl_RoleList.BorderStyle = CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_RoleList.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_RoleList.ColumnNum = 1
        Me.ddl_RoleList.ColumnWidth = "121"
        Me.ddl_RoleList.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_RoleList.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_RoleList.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_RoleList.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_RoleList.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_RoleList.DisplayMember = "Text"
        Me.ddl_RoleList.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_RoleList.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_RoleList.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_RoleList.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_RoleList.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_RoleList.DropDownWidth = 141
        Me.ddl_RoleList.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_RoleList.GridLineHorizontal = False
        Me.ddl_RoleList.GridLineVertical = False
        Me.ddl_RoleList.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_RoleList.HighlightBorderOnMouseEvents = True
        Me.ddl_RoleList.LoadingType = CustomComboBox.CaricamentoCombo.Manual
        Me.ddl_RoleList.Location = New System.Drawing.Point(85, 44)
        Me.ddl_RoleList.ManagingFastMouseMoving = True
        Me.ddl_RoleList.ManagingFastMouseMovingInterval = 30
        Me.ddl_RoleList.Name = "ddl_RoleList"
        Me.ddl_RoleList.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_RoleList.SelectedItem = Nothing
        Me.ddl_RoleList.SelectedValue = Nothing
        Me.ddl_RoleList.Size = New System.Drawing.Size(207, 23)
        Me.ddl_RoleList.TabIndex = 50
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(8, 48)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(68, 14)
        Me.Label32.TabIndex = 51
        Me.Label32.Text = "Select Role"
        '
        'Timer_VidoHelp
        '
        Me.Timer_VidoHelp.Enabled = True
        Me.Timer_VidoHelp.Interval = 700
        '
        'frmAssignRoleToUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(566, 400)
        Me.Controls.Add(Me.ddl_RoleList)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAssignRoleToUser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Assign Role To Users"
        CType(Me.dgvUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvUser As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents chkUser As System.Windows.Forms.CheckBox
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ddl_RoleList As CustomComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents btn_Assign As System.Windows.Forms.Button
    Friend WithEvents btn_Remove As System.Windows.Forms.Button
    Friend WithEvents Timer_VidoHelp As System.Windows.Forms.Timer
End Class
