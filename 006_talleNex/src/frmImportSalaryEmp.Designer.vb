<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportSalaryEmp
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
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.btn_dwnldtmplte = New System.Windows.Forms.Button()
        Me.btn_Export = New System.Windows.Forms.Button()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnOperation = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPath = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Search = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tpExcel = New System.Windows.Forms.TabPage()
        Me.dgvDisp = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.tpDup = New System.Windows.Forms.TabPage()
        Me.dgvDup = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Timer_VidoHelp = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.pnl_Header.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tpExcel.SuspendLayout()
        CType(Me.dgvDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpDup.SuspendLayout()
        CType(Me.dgvDup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_dwnldtmplte)
        Me.pnl_Header.Controls.Add(Me.btn_Export)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btnExit)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(1000, 34)
        Me.pnl_Header.TabIndex = 58
        '
        'btn_dwnldtmplte
        '
        Me.btn_dwnldtmplte.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_dwnldtmplte.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_dwnldtmplte.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_dwnldtmplte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_dwnldtmplte.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_dwnldtmplte.ForeColor = System.Drawing.Color.White
        Me.btn_dwnldtmplte.Image = My.Resources.Resources.download__1_
        Me.btn_dwnldtmplte.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_dwnldtmplte.Location = New System.Drawing.Point(608, 1)
        Me.btn_dwnldtmplte.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_dwnldtmplte.Name = "btn_dwnldtmplte"
        Me.btn_dwnldtmplte.Size = New System.Drawing.Size(152, 30)
        Me.btn_dwnldtmplte.TabIndex = 247
        Me.btn_dwnldtmplte.Text = "Download Template"
        Me.btn_dwnldtmplte.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_dwnldtmplte.UseVisualStyleBackColor = False
        '
        'btn_Export
        '
        Me.btn_Export.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Export.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Export.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Export.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Export.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Export.ForeColor = System.Drawing.Color.White
        Me.btn_Export.Image = My.Resources.Resources.import_export_icon
        Me.btn_Export.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Export.Location = New System.Drawing.Point(762, 1)
        Me.btn_Export.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_Export.Name = "btn_Export"
        Me.btn_Export.Size = New System.Drawing.Size(152, 30)
        Me.btn_Export.TabIndex = 246
        Me.btn_Export.Text = "Export Invalid Record"
        Me.btn_Export.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Export.UseVisualStyleBackColor = False
        Me.btn_Export.Visible = False
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(3, 7)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(180, 19)
        Me.lbl_Header.TabIndex = 244
        Me.lbl_Header.Text = "Import Employee Salary"
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Image = My.Resources.Resources.close
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(916, 1)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 30)
        Me.btnExit.TabIndex = 4
        Me.btnExit.Text = "E&xit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnOperation
        '
        Me.btnOperation.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnOperation.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnOperation.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnOperation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOperation.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOperation.ForeColor = System.Drawing.Color.White
        Me.btnOperation.Image = My.Resources.Resources.import
        Me.btnOperation.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOperation.Location = New System.Drawing.Point(485, 42)
        Me.btnOperation.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnOperation.Name = "btnOperation"
        Me.btnOperation.Size = New System.Drawing.Size(80, 30)
        Me.btnOperation.TabIndex = 3
        Me.btnOperation.Text = "&Browse"
        Me.btnOperation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOperation.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 14)
        Me.Label1.TabIndex = 59
        Me.Label1.Text = "File Name"
        '
        'txtPath
        '
        Me.txtPath.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txtPath.CustomInputTypeString = Nothing
        Me.txtPath.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txtPath.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txtPath.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtPath.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.MultiLine
        Me.txtPath.IsValidated = False
        Me.txtPath.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtPath.Location = New System.Drawing.Point(71, 43)
        Me.txtPath.MandatoryColor = System.Drawing.Color.Empty
        Me.txtPath.MandatoryField = False
        Me.txtPath.Multiline = True
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txtPath.ReadOnly = True
        Me.txtPath.RegularExpression = Nothing
        Me.txtPath.RegularExpressionErrorMessage = Nothing
        Me.txtPath.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPath.ShowMessage = True
        Me.txtPath.Size = New System.Drawing.Size(413, 29)
        Me.txtPath.TabIndex = 60
        '
        'txt_Search
        '
        Me.txt_Search.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_Search.CustomInputTypeString = Nothing
        Me.txt_Search.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Search.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Search.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.MultiLine
        Me.txt_Search.IsValidated = False
        Me.txt_Search.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Location = New System.Drawing.Point(574, 46)
        Me.txt_Search.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search.MandatoryField = False
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_Search.RegularExpression = Nothing
        Me.txt_Search.RegularExpressionErrorMessage = Nothing
        Me.txt_Search.ShowMessage = True
        Me.txt_Search.Size = New System.Drawing.Size(236, 22)
        Me.txt_Search.TabIndex = 65
        '
        'lbl_Search
        '
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.Location = New System.Drawing.Point(816, 51)
        Me.lbl_Search.Name = "lbl_Search"
        Me.lbl_Search.Size = New System.Drawing.Size(54, 14)
        Me.lbl_Search.TabIndex = 64
        Me.lbl_Search.Text = "Filter ON"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpExcel)
        Me.TabControl1.Controls.Add(Me.tpDup)
        Me.TabControl1.Location = New System.Drawing.Point(2, 99)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(995, 470)
        Me.TabControl1.TabIndex = 66
        '
        'tpExcel
        '
        Me.tpExcel.Controls.Add(Me.dgvDisp)
        Me.tpExcel.Location = New System.Drawing.Point(4, 23)
        Me.tpExcel.Name = "tpExcel"
        Me.tpExcel.Padding = New System.Windows.Forms.Padding(3)
        Me.tpExcel.Size = New System.Drawing.Size(987, 443)
        Me.tpExcel.TabIndex = 0
        Me.tpExcel.Text = "Total record from excel sheet"
        Me.tpExcel.UseVisualStyleBackColor = True
        '
        'dgvDisp
        '
        Me.dgvDisp.AllowUserToAddRows = False
        Me.dgvDisp.AllowUserToDeleteRows = False
        Me.dgvDisp.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvDisp.CellBackgroundColor = System.Drawing.Color.RoyalBlue
        Me.dgvDisp.CellEditColorAfter = System.Drawing.Color.DarkGray
        Me.dgvDisp.CellEditColorBegin = System.Drawing.Color.Chocolate
        Me.dgvDisp.CellForeColor = System.Drawing.Color.White
        Me.dgvDisp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDisp.GridDateFormat = Nothing
        Me.dgvDisp.Location = New System.Drawing.Point(3, 3)
        Me.dgvDisp.Name = "dgvDisp"
        Me.dgvDisp.ReadOnly = True
        Me.dgvDisp.RowHeadersVisible = False
        Me.dgvDisp.Size = New System.Drawing.Size(984, 440)
        Me.dgvDisp.TabIndex = 62
        '
        'tpDup
        '
        Me.tpDup.Controls.Add(Me.dgvDup)
        Me.tpDup.Location = New System.Drawing.Point(4, 23)
        Me.tpDup.Name = "tpDup"
        Me.tpDup.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDup.Size = New System.Drawing.Size(987, 443)
        Me.tpDup.TabIndex = 1
        Me.tpDup.Text = "Invalid record from excel sheet"
        Me.tpDup.UseVisualStyleBackColor = True
        '
        'dgvDup
        '
        Me.dgvDup.AllowUserToAddRows = False
        Me.dgvDup.AllowUserToDeleteRows = False
        Me.dgvDup.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvDup.CellBackgroundColor = System.Drawing.Color.RoyalBlue
        Me.dgvDup.CellEditColorAfter = System.Drawing.Color.DarkGray
        Me.dgvDup.CellEditColorBegin = System.Drawing.Color.Chocolate
        Me.dgvDup.CellForeColor = System.Drawing.Color.White
        Me.dgvDup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDup.GridDateFormat = Nothing
        Me.dgvDup.Location = New System.Drawing.Point(3, 2)
        Me.dgvDup.Name = "dgvDup"
        Me.dgvDup.ReadOnly = True
        Me.dgvDup.RowHeadersVisible = False
        Me.dgvDup.Size = New System.Drawing.Size(984, 441)
        Me.dgvDup.TabIndex = 63
        '
        'Timer_VidoHelp
        '
        Me.Timer_VidoHelp.Enabled = True
        Me.Timer_VidoHelp.Interval = 700
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(489, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 14)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "Label2"
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(769, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 14)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = "Label3"
        Me.Label3.Visible = False
        '
        'frmImportSalaryEmp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 575)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.txt_Search)
        Me.Controls.Add(Me.btnOperation)
        Me.Controls.Add(Me.lbl_Search)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frmImportSalaryEmp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Employee"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tpExcel.ResumeLayout(False)
        CType(Me.dgvDisp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpDup.ResumeLayout(False)
        CType(Me.dgvDup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnOperation As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPath As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tpExcel As System.Windows.Forms.TabPage
    Friend WithEvents dgvDisp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tpDup As System.Windows.Forms.TabPage
    Friend WithEvents dgvDup As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents Timer_VidoHelp As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btn_Export As System.Windows.Forms.Button
    Friend WithEvents btn_dwnldtmplte As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
