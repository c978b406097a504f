<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportsViewer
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
        Me.crReports = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_Summary = New System.Windows.Forms.Button()
        Me.btn_detail = New System.Windows.Forms.Button()
        Me.lbl_zoom = New System.Windows.Forms.Label()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.cboZoom = New System.Windows.Forms.ComboBox()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.btnFind = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnNxt = New System.Windows.Forms.Button()
        Me.btnLst = New System.Windows.Forms.Button()
        Me.btnPrv = New System.Windows.Forms.Button()
        Me.btnFst = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'crReports
        '
        Me.crReports.ActiveViewIndex = -1
        Me.crReports.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.crReports.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crReports.Cursor = System.Windows.Forms.Cursors.Default
        Me.crReports.DisplayGroupTree = False
        Me.crReports.DisplayToolbar = False
        Me.crReports.EnableDrillDown = False
        Me.crReports.Location = New System.Drawing.Point(0, 30)
        Me.crReports.Name = "crReports"
        Me.crReports.SelectionFormula = ""
        Me.crReports.Size = New System.Drawing.Size(844, 532)
        Me.crReports.TabIndex = 0
        Me.crReports.ViewTimeSelectionFormula = ""
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.btn_Summary)
        Me.Panel1.Controls.Add(Me.btn_detail)
        Me.Panel1.Controls.Add(Me.lbl_zoom)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Controls.Add(Me.cboZoom)
        Me.Panel1.Controls.Add(Me.btnExport)
        Me.Panel1.Controls.Add(Me.txtSearch)
        Me.Panel1.Controls.Add(Me.btnFind)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btnNxt)
        Me.Panel1.Controls.Add(Me.btnLst)
        Me.Panel1.Controls.Add(Me.btnPrv)
        Me.Panel1.Controls.Add(Me.btnFst)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(844, 27)
        Me.Panel1.TabIndex = 2
        '
        'btn_Summary
        '
        Me.btn_Summary.BackColor = System.Drawing.Color.Beige
        Me.btn_Summary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Summary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Summary.Location = New System.Drawing.Point(723, 2)
        Me.btn_Summary.Name = "btn_Summary"
        Me.btn_Summary.Size = New System.Drawing.Size(61, 23)
        Me.btn_Summary.TabIndex = 17
        Me.btn_Summary.Text = "&Summary"
        Me.btn_Summary.UseVisualStyleBackColor = False
        Me.btn_Summary.Visible = False
        '
        'btn_detail
        '
        Me.btn_detail.BackColor = System.Drawing.Color.Beige
        Me.btn_detail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_detail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_detail.Location = New System.Drawing.Point(785, 2)
        Me.btn_detail.Name = "btn_detail"
        Me.btn_detail.Size = New System.Drawing.Size(56, 23)
        Me.btn_detail.TabIndex = 16
        Me.btn_detail.Text = "&Detailed"
        Me.btn_detail.UseVisualStyleBackColor = False
        Me.btn_detail.Visible = False
        '
        'lbl_zoom
        '
        Me.lbl_zoom.AutoSize = True
        Me.lbl_zoom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_zoom.Location = New System.Drawing.Point(466, 5)
        Me.lbl_zoom.Name = "lbl_zoom"
        Me.lbl_zoom.Size = New System.Drawing.Size(47, 13)
        Me.lbl_zoom.TabIndex = 14
        Me.lbl_zoom.Text = "&Zoom %"
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.Beige
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(625, 2)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(48, 23)
        Me.btnPrint.TabIndex = 9
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.Beige
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(674, 2)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(48, 23)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'cboZoom
        '
        Me.cboZoom.DisplayMember = "1"
        Me.cboZoom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboZoom.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboZoom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboZoom.FormattingEnabled = True
        Me.cboZoom.Items.AddRange(New Object() {"25", "50", "100", "125", "150", "200", "300"})
        Me.cboZoom.Location = New System.Drawing.Point(516, 3)
        Me.cboZoom.Name = "cboZoom"
        Me.cboZoom.Size = New System.Drawing.Size(53, 21)
        Me.cboZoom.TabIndex = 15
        Me.cboZoom.ValueMember = "1"
        '
        'btnExport
        '
        Me.btnExport.BackColor = System.Drawing.Color.Beige
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.Location = New System.Drawing.Point(575, 2)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(49, 23)
        Me.btnExport.TabIndex = 8
        Me.btnExport.Text = "&Export"
        Me.btnExport.UseVisualStyleBackColor = False
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(3, 3)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(137, 21)
        Me.txtSearch.TabIndex = 11
        '
        'btnFind
        '
        Me.btnFind.BackColor = System.Drawing.Color.Beige
        Me.btnFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFind.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFind.Location = New System.Drawing.Point(141, 2)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(48, 23)
        Me.btnFind.TabIndex = 10
        Me.btnFind.Text = "F&ind"
        Me.btnFind.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(449, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 20)
        Me.Label1.TabIndex = 7
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnNxt
        '
        Me.btnNxt.BackColor = System.Drawing.Color.Beige
        Me.btnNxt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNxt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNxt.Location = New System.Drawing.Point(270, 2)
        Me.btnNxt.Name = "btnNxt"
        Me.btnNxt.Size = New System.Drawing.Size(48, 23)
        Me.btnNxt.TabIndex = 5
        Me.btnNxt.Text = "&Next"
        Me.btnNxt.UseVisualStyleBackColor = False
        '
        'btnLst
        '
        Me.btnLst.BackColor = System.Drawing.Color.Beige
        Me.btnLst.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLst.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLst.Location = New System.Drawing.Point(368, 2)
        Me.btnLst.Name = "btnLst"
        Me.btnLst.Size = New System.Drawing.Size(48, 23)
        Me.btnLst.TabIndex = 6
        Me.btnLst.Text = "&Last"
        Me.btnLst.UseVisualStyleBackColor = False
        '
        'btnPrv
        '
        Me.btnPrv.BackColor = System.Drawing.Color.Beige
        Me.btnPrv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrv.Location = New System.Drawing.Point(319, 2)
        Me.btnPrv.Name = "btnPrv"
        Me.btnPrv.Size = New System.Drawing.Size(48, 23)
        Me.btnPrv.TabIndex = 4
        Me.btnPrv.Text = "P&rev"
        Me.btnPrv.UseVisualStyleBackColor = False
        '
        'btnFst
        '
        Me.btnFst.BackColor = System.Drawing.Color.Beige
        Me.btnFst.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFst.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFst.Location = New System.Drawing.Point(221, 2)
        Me.btnFst.Name = "btnFst"
        Me.btnFst.Size = New System.Drawing.Size(48, 23)
        Me.btnFst.TabIndex = 3
        Me.btnFst.Text = "&First"
        Me.btnFst.UseVisualStyleBackColor = False
        '
        'frmReportsViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(844, 562)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.crReports)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MinimizeBox = False
        Me.Name = "frmReportsViewer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmReportsViewer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents crReports As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl_zoom As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents cboZoom As System.Windows.Forms.ComboBox
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnNxt As System.Windows.Forms.Button
    Friend WithEvents btnLst As System.Windows.Forms.Button
    Friend WithEvents btnPrv As System.Windows.Forms.Button
    Friend WithEvents btnFst As System.Windows.Forms.Button
    Friend WithEvents btn_detail As System.Windows.Forms.Button
    Friend WithEvents btn_Summary As System.Windows.Forms.Button
End Class
