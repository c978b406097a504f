<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Adjustment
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
        Me.dgv_Adjust = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lblduebalance = New System.Windows.Forms.Label()
        Me.lblDueAmount = New System.Windows.Forms.Label()
        Me.lbl_EmpName = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        CType(Me.dgv_Adjust, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgv_Adjust
        '
        Me.dgv_Adjust.AllowUserToAddRows = False
        Me.dgv_Adjust.AllowUserToDeleteRows = False
        Me.dgv_Adjust.BackgroundColor = System.Drawing.Color.Honeydew
        Me.dgv_Adjust.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Adjust.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Adjust.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Adjust.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Adjust.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Adjust.GridDateFormat = Nothing
        Me.dgv_Adjust.Location = New System.Drawing.Point(0, 42)
        Me.dgv_Adjust.Name = "dgv_Adjust"
        Me.dgv_Adjust.RowHeadersVisible = False
        Me.dgv_Adjust.Size = New System.Drawing.Size(778, 395)
        Me.dgv_Adjust.TabIndex = 233
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lblduebalance)
        Me.pnl_Header.Controls.Add(Me.lblDueAmount)
        Me.pnl_Header.Controls.Add(Me.lbl_EmpName)
        Me.pnl_Header.Controls.Add(Me.Label21)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(779, 36)
        Me.pnl_Header.TabIndex = 234
        '
        'lblduebalance
        '
        Me.lblduebalance.AutoSize = True
        Me.lblduebalance.ForeColor = System.Drawing.Color.Transparent
        Me.lblduebalance.Location = New System.Drawing.Point(446, 10)
        Me.lblduebalance.Name = "lblduebalance"
        Me.lblduebalance.Size = New System.Drawing.Size(18, 14)
        Me.lblduebalance.TabIndex = 141
        Me.lblduebalance.Text = "lbl"
        '
        'lblDueAmount
        '
        Me.lblDueAmount.AutoSize = True
        Me.lblDueAmount.ForeColor = System.Drawing.Color.Transparent
        Me.lblDueAmount.Location = New System.Drawing.Point(357, 8)
        Me.lblDueAmount.Name = "lblDueAmount"
        Me.lblDueAmount.Size = New System.Drawing.Size(83, 14)
        Me.lblDueAmount.TabIndex = 140
        Me.lblDueAmount.Text = "Balance Amt :"
        '
        'lbl_EmpName
        '
        Me.lbl_EmpName.AutoSize = True
        Me.lbl_EmpName.ForeColor = System.Drawing.Color.Chartreuse
        Me.lbl_EmpName.Location = New System.Drawing.Point(198, 10)
        Me.lbl_EmpName.Name = "lbl_EmpName"
        Me.lbl_EmpName.Size = New System.Drawing.Size(18, 14)
        Me.lbl_EmpName.TabIndex = 139
        Me.lbl_EmpName.Text = "lbl"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Chartreuse
        Me.Label21.Location = New System.Drawing.Point(89, 10)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(103, 14)
        Me.Label21.TabIndex = 138
        Me.Label21.Text = "Employee Name :"
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(3, 10)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(80, 14)
        Me.lbl_Header.TabIndex = 53
        Me.lbl_Header.Text = "Adjustment"
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = Global.talleNex.My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(695, 2)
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
        Me.btn_Save.Image = Global.talleNex.My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(613, 2)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 18
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'frm_Adjustment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(779, 439)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.dgv_Adjust)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Adjustment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Adjustment"
        CType(Me.dgv_Adjust, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgv_Adjust As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_EmpName As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lblduebalance As System.Windows.Forms.Label
    Friend WithEvents lblDueAmount As System.Windows.Forms.Label
End Class
