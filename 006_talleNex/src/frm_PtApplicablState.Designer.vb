<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PtApplicablState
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
        Me.btn_Exit = New System.Windows.Forms.Button
        Me.btn_Save = New System.Windows.Forms.Button
        Me.lbl_Header = New System.Windows.Forms.Label
        Me.ddl_country = New CustomComboBox
        Me.lbl_state = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dgv_ptstate = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.pnl_Header.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgv_ptstate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(550, 34)
        Me.pnl_Header.TabIndex = 0
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(466, 1)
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
        Me.btn_Save.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Save.ForeColor = System.Drawing.Color.White
        Me.btn_Save.Image = My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(384, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 6)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(55, 19)
        Me.lbl_Header.TabIndex = 52
        Me.lbl_Header.Text = "Master"
        '
        'ddl_country
        '
        Me.ddl_country.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_country.ArrowColor = System.Drawing.Color.Black
        Me.ddl_country.BindedControl = Nothing
        Me.ddl_country.BorderStyle = CustomComboBox.TipiBordi.Fisso3D
        Me.ddl_country.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ddl_country.ColumnNum = 1
        Me.ddl_country.ColumnWidth = "121"
        Me.ddl_country.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ddl_country.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ddl_country.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ddl_country.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ddl_country.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ddl_country.DisplayMember = "Text"
        Me.ddl_country.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ddl_country.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ddl_country.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ddl_country.DropDownForeColor = System.Drawing.Color.Black
        Me.ddl_country.DropDownStyle = CustomComboBox.CustomDropDownStyle.Sempre_APERTO
        Me.ddl_country.DropDownWidth = 66
        Me.ddl_country.GridLineColor = System.Drawing.Color.LightGray
        Me.ddl_country.GridLineHorizontal = False
        Me.ddl_country.GridLineVertical = False
        Me.ddl_country.HighlightBorderColor = System.Drawing.Color.Blue
        Me.ddl_country.HighlightBorderOnMouseEvents = True
        Me.ddl_country.LoadingType = CustomComboBox.CaricamentoCombo.Statico
        Me.ddl_country.Location = New System.Drawing.Point(112, 14)
        Me.ddl_country.ManagingFastMouseMoving = True
        Me.ddl_country.ManagingFastMouseMovingInterval = 30
        Me.ddl_country.Name = "ddl_country"
        Me.ddl_country.NormalBorderColor = System.Drawing.Color.Black
        Me.ddl_country.SelectedItem = Nothing
        Me.ddl_country.SelectedValue = Nothing
        Me.ddl_country.Size = New System.Drawing.Size(212, 23)
        Me.ddl_country.TabIndex = 1
        '
        'lbl_state
        '
        Me.lbl_state.AutoSize = True
        Me.lbl_state.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_state.Location = New System.Drawing.Point(16, 17)
        Me.lbl_state.Name = "lbl_state"
        Me.lbl_state.Size = New System.Drawing.Size(88, 14)
        Me.lbl_state.TabIndex = 195
        Me.lbl_state.Text = "Select Country"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ddl_country)
        Me.GroupBox1.Controls.Add(Me.lbl_state)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 43)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(532, 44)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'dgv_ptstate
        '
        Me.dgv_ptstate.AllowUserToAddRows = False
        Me.dgv_ptstate.AllowUserToResizeColumns = False
        Me.dgv_ptstate.AllowUserToResizeRows = False
        Me.dgv_ptstate.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_ptstate.CellBackgroundColor = System.Drawing.Color.RoyalBlue
        Me.dgv_ptstate.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_ptstate.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_ptstate.CellForeColor = System.Drawing.Color.White
        Me.dgv_ptstate.GridDateFormat = Nothing
        Me.dgv_ptstate.Location = New System.Drawing.Point(5, 96)
        Me.dgv_ptstate.Name = "dgv_ptstate"
        Me.dgv_ptstate.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgv_ptstate.Size = New System.Drawing.Size(541, 403)
        Me.dgv_ptstate.TabIndex = 1
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'frm_PtApplicablState
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(550, 500)
        Me.Controls.Add(Me.dgv_ptstate)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_PtApplicablState"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PtApplicablState"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgv_ptstate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents ddl_country As CustomComboBox
    Friend WithEvents lbl_state As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgv_ptstate As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
End Class
