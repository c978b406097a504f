<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportEmpLeaveEntry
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.gvFailedRecords2 = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btnCreateErrorExl = New System.Windows.Forms.Button()
        Me.pnlSingle = New System.Windows.Forms.Panel()
        Me.btnBrowse1 = New System.Windows.Forms.Button()
        Me.txtSelectExl = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gvColumnDtls2 = New System.Windows.Forms.DataGridView()
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btnProcess = New System.Windows.Forms.Button()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.gvFailedRecords2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSingle.SuspendLayout()
        CType(Me.gvColumnDtls2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.gvFailedRecords2)
        Me.Panel1.Location = New System.Drawing.Point(2, 95)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(986, 475)
        Me.Panel1.TabIndex = 16
        '
        'gvFailedRecords2
        '
        Me.gvFailedRecords2.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.gvFailedRecords2.AllowUserToAddRows = False
        Me.gvFailedRecords2.AllowUserToDeleteRows = False
        Me.gvFailedRecords2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvFailedRecords2.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.gvFailedRecords2.BackgroundColor = System.Drawing.Color.SeaShell
        Me.gvFailedRecords2.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.gvFailedRecords2.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.gvFailedRecords2.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.gvFailedRecords2.CellForeColor = System.Drawing.Color.Black
        Me.gvFailedRecords2.GridDateFormat = Nothing
        Me.gvFailedRecords2.Location = New System.Drawing.Point(0, 6)
        Me.gvFailedRecords2.Name = "gvFailedRecords2"
        Me.gvFailedRecords2.RowHeadersVisible = False
        Me.gvFailedRecords2.Size = New System.Drawing.Size(986, 469)
        Me.gvFailedRecords2.TabIndex = 112
        '
        'btnCreateErrorExl
        '
        Me.btnCreateErrorExl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreateErrorExl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnCreateErrorExl.Enabled = False
        Me.btnCreateErrorExl.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnCreateErrorExl.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnCreateErrorExl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCreateErrorExl.ForeColor = System.Drawing.Color.White
        Me.btnCreateErrorExl.Image = My.Resources.Resources.import_export_icon
        Me.btnCreateErrorExl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCreateErrorExl.Location = New System.Drawing.Point(791, 3)
        Me.btnCreateErrorExl.Name = "btnCreateErrorExl"
        Me.btnCreateErrorExl.Size = New System.Drawing.Size(111, 30)
        Me.btnCreateErrorExl.TabIndex = 113
        Me.btnCreateErrorExl.Text = "&Export Error"
        Me.btnCreateErrorExl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCreateErrorExl.UseVisualStyleBackColor = False
        '
        'pnlSingle
        '
        Me.pnlSingle.Controls.Add(Me.btnBrowse1)
        Me.pnlSingle.Controls.Add(Me.txtSelectExl)
        Me.pnlSingle.Controls.Add(Me.Label3)
        Me.pnlSingle.Controls.Add(Me.gvColumnDtls2)
        Me.pnlSingle.Location = New System.Drawing.Point(2, 48)
        Me.pnlSingle.Name = "pnlSingle"
        Me.pnlSingle.Size = New System.Drawing.Size(986, 42)
        Me.pnlSingle.TabIndex = 15
        '
        'btnBrowse1
        '
        Me.btnBrowse1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnBrowse1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnBrowse1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnBrowse1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowse1.ForeColor = System.Drawing.Color.White
        Me.btnBrowse1.Image = My.Resources.Resources.plus
        Me.btnBrowse1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBrowse1.Location = New System.Drawing.Point(618, 7)
        Me.btnBrowse1.Name = "btnBrowse1"
        Me.btnBrowse1.Size = New System.Drawing.Size(87, 28)
        Me.btnBrowse1.TabIndex = 114
        Me.btnBrowse1.Text = "&Browse"
        Me.btnBrowse1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBrowse1.UseVisualStyleBackColor = False
        '
        'txtSelectExl
        '
        Me.txtSelectExl.Enabled = False
        Me.txtSelectExl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSelectExl.Location = New System.Drawing.Point(108, 11)
        Me.txtSelectExl.Name = "txtSelectExl"
        Me.txtSelectExl.Size = New System.Drawing.Size(505, 21)
        Me.txtSelectExl.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 14)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Select Excel File"
        '
        'gvColumnDtls2
        '
        Me.gvColumnDtls2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvColumnDtls2.Location = New System.Drawing.Point(15, 542)
        Me.gvColumnDtls2.Name = "gvColumnDtls2"
        Me.gvColumnDtls2.Size = New System.Drawing.Size(874, 421)
        Me.gvColumnDtls2.TabIndex = 7
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btnCreateErrorExl)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btnProcess)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(990, 36)
        Me.pnl_Header.TabIndex = 17
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(2, 9)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(226, 19)
        Me.lbl_Header.TabIndex = 52
        Me.lbl_Header.Text = "Import Employees Leave Entry"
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
        Me.btn_Exit.Location = New System.Drawing.Point(905, 3)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'btnProcess
        '
        Me.btnProcess.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProcess.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnProcess.Enabled = False
        Me.btnProcess.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnProcess.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnProcess.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProcess.ForeColor = System.Drawing.Color.White
        Me.btnProcess.Image = My.Resources.Resources.Save_icon
        Me.btnProcess.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcess.Location = New System.Drawing.Point(706, 3)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.Size = New System.Drawing.Size(82, 30)
        Me.btnProcess.TabIndex = 0
        Me.btnProcess.Text = "&Import"
        Me.btnProcess.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnProcess.UseVisualStyleBackColor = False
        '
        'btnImport
        '
        Me.btnImport.Location = New System.Drawing.Point(13, 44)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(75, 23)
        Me.btnImport.TabIndex = 14
        Me.btnImport.Text = "Import"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'frmImportEmpLeaveEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(990, 572)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlSingle)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmImportEmpLeaveEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmImportEmpLeaveEntry"
        Me.Panel1.ResumeLayout(False)
        CType(Me.gvFailedRecords2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSingle.ResumeLayout(False)
        Me.pnlSingle.PerformLayout()
        CType(Me.gvColumnDtls2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnlSingle As System.Windows.Forms.Panel
    Friend WithEvents txtSelectExl As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gvColumnDtls2 As System.Windows.Forms.DataGridView
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btnProcess As System.Windows.Forms.Button
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents gvFailedRecords2 As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents btnCreateErrorExl As System.Windows.Forms.Button
    Friend WithEvents btnBrowse1 As System.Windows.Forms.Button
End Class
