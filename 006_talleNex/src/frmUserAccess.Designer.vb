<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserAccess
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserAccess))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_SelectedRoleLbl = New System.Windows.Forms.Label()
        Me.lbl_SelecteRole = New System.Windows.Forms.Label()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.dgv_disp = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ddl_FilterModule = New talleNex.CustomComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chk_ExpandAll = New System.Windows.Forms.CheckBox()
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgv_disp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_SelectedRoleLbl)
        Me.pnl_Header.Controls.Add(Me.lbl_SelecteRole)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(900, 33)
        Me.pnl_Header.TabIndex = 4
        '
        'lbl_SelectedRoleLbl
        '
        Me.lbl_SelectedRoleLbl.AutoSize = True
        Me.lbl_SelectedRoleLbl.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SelectedRoleLbl.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SelectedRoleLbl.ForeColor = System.Drawing.Color.White
        Me.lbl_SelectedRoleLbl.Location = New System.Drawing.Point(267, 8)
        Me.lbl_SelectedRoleLbl.Name = "lbl_SelectedRoleLbl"
        Me.lbl_SelectedRoleLbl.Size = New System.Drawing.Size(95, 16)
        Me.lbl_SelectedRoleLbl.TabIndex = 93
        Me.lbl_SelectedRoleLbl.Text = "Selected Role :"
        '
        'lbl_SelecteRole
        '
        Me.lbl_SelecteRole.AutoSize = True
        Me.lbl_SelecteRole.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SelecteRole.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SelecteRole.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_SelecteRole.Location = New System.Drawing.Point(360, 8)
        Me.lbl_SelecteRole.Name = "lbl_SelecteRole"
        Me.lbl_SelecteRole.Size = New System.Drawing.Size(66, 16)
        Me.lbl_SelecteRole.TabIndex = 92
        Me.lbl_SelecteRole.Text = "EmpName"
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(5, 8)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(49, 14)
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
        Me.btn_Exit.Location = New System.Drawing.Point(817, 1)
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
        Me.btn_Save.Location = New System.Drawing.Point(735, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'dgv_disp
        '
        Me.dgv_disp.AllowUserToAddRows = False
        Me.dgv_disp.AllowUserToResizeRows = False
        Me.dgv_disp.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_disp.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_disp.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_disp.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_disp.CellForeColor = System.Drawing.Color.Black
        Me.dgv_disp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_disp.GridDateFormat = Nothing
        Me.dgv_disp.Location = New System.Drawing.Point(1, 79)
        Me.dgv_disp.Name = "dgv_disp"
        Me.dgv_disp.RowHeadersVisible = False
        Me.dgv_disp.Size = New System.Drawing.Size(897, 519)
        Me.dgv_disp.TabIndex = 5
        '
        'ddl_FilterModule
        '
        Me.ddl_FilterModule.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_FilterModule.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_FilterModule.ArrowColor = System.Drawing.Color.Black
        Me.ddl_FilterModule.BindedControl = CType(resources.GetObject("ddl_FilterModule.BindedControl"), talleNex.CustomComboBox.ControlloAssociato)
        Me.ddl_FilterModule.BorderStyle = talleNex.CustomComboBox.TipiBordi.FixedSingle
        Me.ddl_FilterModule.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_FilterModule.ColumnNum = 1
        Me.ddl_FilterModule.ColumnWidth = "121"
        Me.ddl_FilterModule.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_FilterModule.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_FilterModule.DisabledBackColor = System.Drawing.Color.White
        Me.ddl_FilterModule.DisabledBorderColor = System.Drawing.Color.Black
        Me.ddl_FilterModule.DisabledForeColor = System.Drawing.Color.Black
        Me.ddl_FilterModule.DisplayMember = "Text"
        Me.ddl_FilterModule.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_FilterModule.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_FilterModule.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_FilterModule.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_FilterModule.DropDownStyle = talleNex.CustomComboBox.CustomDropDownStyle.DropDown
        Me.ddl_FilterModule.DropDownWidth = 141
        Me.ddl_FilterModule.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_FilterModule.GridLineHorizontal = False
        Me.ddl_FilterModule.GridLineVertical = False
        Me.ddl_FilterModule.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_FilterModule.HighlightBorderOnMouseEvents = True
        Me.ddl_FilterModule.LoadingType = talleNex.CustomComboBox.CaricamentoCombo.ComboBoxItem
        Me.ddl_FilterModule.Location = New System.Drawing.Point(719, 43)
        Me.ddl_FilterModule.ManagingFastMouseMoving = True
        Me.ddl_FilterModule.ManagingFastMouseMovingInterval = 30
        Me.ddl_FilterModule.Name = "ddl_FilterModule"
        Me.ddl_FilterModule.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_FilterModule.SelectedItem = Nothing
        Me.ddl_FilterModule.SelectedValue = Nothing
        Me.ddl_FilterModule.Size = New System.Drawing.Size(174, 23)
        Me.ddl_FilterModule.TabIndex = 50
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(619, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 14)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "Filter by Module"
        '
        'chk_ExpandAll
        '
        Me.chk_ExpandAll.AutoSize = True
        Me.chk_ExpandAll.Location = New System.Drawing.Point(6, 48)
        Me.chk_ExpandAll.Name = "chk_ExpandAll"
        Me.chk_ExpandAll.Size = New System.Drawing.Size(82, 18)
        Me.chk_ExpandAll.TabIndex = 52
        Me.chk_ExpandAll.Text = "&Expand All"
        Me.chk_ExpandAll.UseVisualStyleBackColor = True
        '
        'frmUserAccess
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.chk_ExpandAll)
        Me.Controls.Add(Me.ddl_FilterModule)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgv_disp)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmUserAccess"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmUserAccess"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgv_disp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents dgv_disp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents ddl_FilterModule As talleNex.CustomComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chk_ExpandAll As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_SelectedRoleLbl As System.Windows.Forms.Label
    Friend WithEvents lbl_SelecteRole As System.Windows.Forms.Label
End Class
