<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SpecialHolidayEntry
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
        Me.DgvSuccess = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.btn_ExportSuccess = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.DgvNotSuccess = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.pnlExport = New System.Windows.Forms.Panel()
        Me.pro_Export = New System.Windows.Forms.ProgressBar()
        Me.lbl_proPer = New System.Windows.Forms.Label()
        Me.pnl_Header1 = New System.Windows.Forms.Panel()
        Me.btn_ExportNotSuccess = New System.Windows.Forms.Button()
        Me.lbl_NotSuccess = New System.Windows.Forms.Label()
        CType(Me.DgvSuccess, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        CType(Me.DgvNotSuccess, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExport.SuspendLayout()
        Me.pnl_Header1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DgvSuccess
        '
        Me.DgvSuccess.AllowUserToAddRows = False
        Me.DgvSuccess.AllowUserToDeleteRows = False
        Me.DgvSuccess.AllowUserToResizeRows = False
        Me.DgvSuccess.BackgroundColor = System.Drawing.Color.SeaShell
        Me.DgvSuccess.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.DgvSuccess.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.DgvSuccess.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.DgvSuccess.CellForeColor = System.Drawing.Color.Black
        Me.DgvSuccess.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvSuccess.Dock = System.Windows.Forms.DockStyle.Top
        Me.DgvSuccess.GridDateFormat = Nothing
        Me.DgvSuccess.Location = New System.Drawing.Point(0, 34)
        Me.DgvSuccess.Name = "DgvSuccess"
        Me.DgvSuccess.RowHeadersVisible = False
        Me.DgvSuccess.Size = New System.Drawing.Size(1000, 290)
        Me.DgvSuccess.TabIndex = 28
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_ExportSuccess)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btnExit)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(1000, 34)
        Me.pnl_Header.TabIndex = 29
        '
        'btn_ExportSuccess
        '
        Me.btn_ExportSuccess.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ExportSuccess.BackColor = System.Drawing.Color.Black
        Me.btn_ExportSuccess.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ExportSuccess.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ExportSuccess.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ExportSuccess.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.btn_ExportSuccess.ForeColor = System.Drawing.Color.White
        Me.btn_ExportSuccess.Image = My.Resources.Resources.import_export_icon
        Me.btn_ExportSuccess.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ExportSuccess.Location = New System.Drawing.Point(835, 1)
        Me.btn_ExportSuccess.Name = "btn_ExportSuccess"
        Me.btn_ExportSuccess.Size = New System.Drawing.Size(80, 30)
        Me.btn_ExportSuccess.TabIndex = 251
        Me.btn_ExportSuccess.Text = "&Export"
        Me.btn_ExportSuccess.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ExportSuccess.UseVisualStyleBackColor = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Header.Location = New System.Drawing.Point(7, 11)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(54, 14)
        Me.lbl_Header.TabIndex = 250
        Me.lbl_Header.Text = "Success"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Image = My.Resources.Resources.close
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(917, 1)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 30)
        Me.btnExit.TabIndex = 1
        Me.btnExit.Text = "E&xit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'DgvNotSuccess
        '
        Me.DgvNotSuccess.AllowUserToAddRows = False
        Me.DgvNotSuccess.AllowUserToDeleteRows = False
        Me.DgvNotSuccess.AllowUserToResizeRows = False
        Me.DgvNotSuccess.BackgroundColor = System.Drawing.Color.SeaShell
        Me.DgvNotSuccess.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.DgvNotSuccess.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.DgvNotSuccess.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.DgvNotSuccess.CellForeColor = System.Drawing.Color.Black
        Me.DgvNotSuccess.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvNotSuccess.Dock = System.Windows.Forms.DockStyle.Top
        Me.DgvNotSuccess.GridDateFormat = Nothing
        Me.DgvNotSuccess.Location = New System.Drawing.Point(0, 358)
        Me.DgvNotSuccess.Name = "DgvNotSuccess"
        Me.DgvNotSuccess.RowHeadersVisible = False
        Me.DgvNotSuccess.Size = New System.Drawing.Size(1000, 287)
        Me.DgvNotSuccess.TabIndex = 30
        '
        'pnlExport
        '
        Me.pnlExport.Controls.Add(Me.pro_Export)
        Me.pnlExport.Controls.Add(Me.lbl_proPer)
        Me.pnlExport.Location = New System.Drawing.Point(353, 378)
        Me.pnlExport.Name = "pnlExport"
        Me.pnlExport.Size = New System.Drawing.Size(335, 78)
        Me.pnlExport.TabIndex = 259
        Me.pnlExport.Visible = False
        '
        'pro_Export
        '
        Me.pro_Export.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pro_Export.ForeColor = System.Drawing.Color.Green
        Me.pro_Export.Location = New System.Drawing.Point(26, 28)
        Me.pro_Export.Name = "pro_Export"
        Me.pro_Export.Size = New System.Drawing.Size(227, 19)
        Me.pro_Export.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pro_Export.TabIndex = 254
        Me.pro_Export.Visible = False
        '
        'lbl_proPer
        '
        Me.lbl_proPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_proPer.AutoSize = True
        Me.lbl_proPer.BackColor = System.Drawing.Color.Transparent
        Me.lbl_proPer.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_proPer.ForeColor = System.Drawing.Color.Navy
        Me.lbl_proPer.Location = New System.Drawing.Point(278, 31)
        Me.lbl_proPer.Name = "lbl_proPer"
        Me.lbl_proPer.Size = New System.Drawing.Size(20, 16)
        Me.lbl_proPer.TabIndex = 255
        Me.lbl_proPer.Text = "%"
        Me.lbl_proPer.Visible = False
        '
        'pnl_Header1
        '
        Me.pnl_Header1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header1.Controls.Add(Me.btn_ExportNotSuccess)
        Me.pnl_Header1.Controls.Add(Me.lbl_NotSuccess)
        Me.pnl_Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header1.Location = New System.Drawing.Point(0, 324)
        Me.pnl_Header1.Name = "pnl_Header1"
        Me.pnl_Header1.Size = New System.Drawing.Size(1000, 34)
        Me.pnl_Header1.TabIndex = 260
        '
        'btn_ExportNotSuccess
        '
        Me.btn_ExportNotSuccess.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ExportNotSuccess.BackColor = System.Drawing.Color.Black
        Me.btn_ExportNotSuccess.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ExportNotSuccess.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ExportNotSuccess.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ExportNotSuccess.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.btn_ExportNotSuccess.ForeColor = System.Drawing.Color.White
        Me.btn_ExportNotSuccess.Image = My.Resources.Resources.import_export_icon
        Me.btn_ExportNotSuccess.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ExportNotSuccess.Location = New System.Drawing.Point(916, 3)
        Me.btn_ExportNotSuccess.Name = "btn_ExportNotSuccess"
        Me.btn_ExportNotSuccess.Size = New System.Drawing.Size(80, 30)
        Me.btn_ExportNotSuccess.TabIndex = 254
        Me.btn_ExportNotSuccess.Text = "&Export"
        Me.btn_ExportNotSuccess.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ExportNotSuccess.UseVisualStyleBackColor = False
        '
        'lbl_NotSuccess
        '
        Me.lbl_NotSuccess.AutoSize = True
        Me.lbl_NotSuccess.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NotSuccess.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_NotSuccess.Location = New System.Drawing.Point(8, 10)
        Me.lbl_NotSuccess.Name = "lbl_NotSuccess"
        Me.lbl_NotSuccess.Size = New System.Drawing.Size(41, 14)
        Me.lbl_NotSuccess.TabIndex = 253
        Me.lbl_NotSuccess.Text = "Failed"
        '
        'frm_SpecialHolidayEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 650)
        Me.Controls.Add(Me.pnlExport)
        Me.Controls.Add(Me.DgvNotSuccess)
        Me.Controls.Add(Me.pnl_Header1)
        Me.Controls.Add(Me.DgvSuccess)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_SpecialHolidayEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_SpecialHolidayEntry"
        CType(Me.DgvSuccess, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.DgvNotSuccess, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExport.ResumeLayout(False)
        Me.pnlExport.PerformLayout()
        Me.pnl_Header1.ResumeLayout(False)
        Me.pnl_Header1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DgvSuccess As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btn_ExportSuccess As System.Windows.Forms.Button
    Friend WithEvents DgvNotSuccess As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents pnlExport As System.Windows.Forms.Panel
    Friend WithEvents pro_Export As System.Windows.Forms.ProgressBar
    Friend WithEvents lbl_proPer As System.Windows.Forms.Label
    Friend WithEvents pnl_Header1 As System.Windows.Forms.Panel
    Friend WithEvents lbl_NotSuccess As System.Windows.Forms.Label
    Friend WithEvents btn_ExportNotSuccess As System.Windows.Forms.Button
End Class
