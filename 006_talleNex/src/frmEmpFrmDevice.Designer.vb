<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmpFrmDevice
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
        Me.txt_Search1 = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.dgvDev = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btnSave = New System.Windows.Forms.Button()
        Me.pbDisp = New System.Windows.Forms.ProgressBar()
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.btnDownload = New System.Windows.Forms.Button()
        Me.dgvData = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.LabelTotal = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgvDup = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_ClearSearch1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.dgvDev, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvDup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_Search1
        '
        Me.txt_Search1.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_Search1.CustomInputTypeString = Nothing
        Me.txt_Search1.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Search1.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Search1.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Search1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Search1.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.AlphaNumeric
        Me.txt_Search1.IsValidated = False
        Me.txt_Search1.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Search1.Location = New System.Drawing.Point(97, 224)
        Me.txt_Search1.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search1.MandatoryField = False
        Me.txt_Search1.MaxLength = 10
        Me.txt_Search1.Name = "txt_Search1"
        Me.txt_Search1.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_Search1.RegularExpression = Nothing
        Me.txt_Search1.RegularExpressionErrorMessage = Nothing
        Me.txt_Search1.ShowMessage = True
        Me.txt_Search1.Size = New System.Drawing.Size(190, 22)
        Me.txt_Search1.TabIndex = 89
        '
        'txt_Search
        '
        Me.txt_Search.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.None
        Me.txt_Search.CustomInputTypeString = Nothing
        Me.txt_Search.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Search.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Search.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Search.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.NonSpecial
        Me.txt_Search.IsValidated = False
        Me.txt_Search.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Location = New System.Drawing.Point(432, 6)
        Me.txt_Search.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search.MandatoryField = False
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.None
        Me.txt_Search.RegularExpression = Nothing
        Me.txt_Search.RegularExpressionErrorMessage = Nothing
        Me.txt_Search.ShowMessage = True
        Me.txt_Search.Size = New System.Drawing.Size(164, 21)
        Me.txt_Search.TabIndex = 76
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 9)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(208, 14)
        Me.lbl_Header.TabIndex = 247
        Me.lbl_Header.Text = "Download Employee From Device"
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.Location = New System.Drawing.Point(19, 43)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(15, 14)
        Me.chkAll.TabIndex = 88
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'dgvDev
        '
        Me.dgvDev.AllowUserToAddRows = False
        Me.dgvDev.AllowUserToDeleteRows = False
        Me.dgvDev.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvDev.CellBackgroundColor = System.Drawing.Color.RoyalBlue
        Me.dgvDev.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgvDev.CellEditColorBegin = System.Drawing.Color.Chocolate
        Me.dgvDev.CellForeColor = System.Drawing.Color.Black
        Me.dgvDev.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDev.GridDateFormat = Nothing
        Me.dgvDev.Location = New System.Drawing.Point(0, 40)
        Me.dgvDev.Name = "dgvDev"
        Me.dgvDev.RowHeadersVisible = False
        Me.dgvDev.Size = New System.Drawing.Size(1029, 178)
        Me.dgvDev.TabIndex = 87
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSave.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Image = My.Resources.Resources.Save_icon
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(868, 1)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 30)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'pbDisp
        '
        Me.pbDisp.Location = New System.Drawing.Point(0, 579)
        Me.pbDisp.Name = "pbDisp"
        Me.pbDisp.Size = New System.Drawing.Size(1030, 25)
        Me.pbDisp.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbDisp.TabIndex = 86
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.Controls.Add(Me.Label1)
        Me.pnl_Header.Controls.Add(Me.txt_Search)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btnSave)
        Me.pnl_Header.Controls.Add(Me.btnExit)
        Me.pnl_Header.Controls.Add(Me.lblMessage)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(1031, 33)
        Me.pnl_Header.TabIndex = 85
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(380, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 14)
        Me.Label1.TabIndex = 248
        Me.Label1.Text = "Search"
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnExit.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Image = My.Resources.Resources.close
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(950, 1)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 30)
        Me.btnExit.TabIndex = 55
        Me.btnExit.Text = "&Close"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Yellow
        Me.lblMessage.Location = New System.Drawing.Point(602, 9)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(59, 14)
        Me.lblMessage.TabIndex = 62
        Me.lblMessage.Text = "Message"
        '
        'btnDownload
        '
        Me.btnDownload.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDownload.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnDownload.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnDownload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDownload.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDownload.ForeColor = System.Drawing.Color.White
        Me.btnDownload.Image = My.Resources.Resources.Button_Download_icon
        Me.btnDownload.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDownload.Location = New System.Drawing.Point(872, 219)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(156, 32)
        Me.btnDownload.TabIndex = 78
        Me.btnDownload.Text = "&Download Employee"
        Me.btnDownload.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDownload.UseVisualStyleBackColor = False
        '
        'dgvData
        '
        Me.dgvData.AllowUserToAddRows = False
        Me.dgvData.AllowUserToDeleteRows = False
        Me.dgvData.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvData.CellBackgroundColor = System.Drawing.Color.RoyalBlue
        Me.dgvData.CellEditColorAfter = System.Drawing.Color.Bisque
        Me.dgvData.CellEditColorBegin = System.Drawing.Color.Chocolate
        Me.dgvData.CellForeColor = System.Drawing.Color.White
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvData.GridDateFormat = ""
        Me.dgvData.Location = New System.Drawing.Point(3, 3)
        Me.dgvData.Name = "dgvData"
        Me.dgvData.RowHeadersVisible = False
        Me.dgvData.Size = New System.Drawing.Size(1013, 298)
        Me.dgvData.TabIndex = 77
        '
        'LabelTotal
        '
        Me.LabelTotal.AutoSize = True
        Me.LabelTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTotal.ForeColor = System.Drawing.Color.Green
        Me.LabelTotal.Location = New System.Drawing.Point(380, 228)
        Me.LabelTotal.Name = "LabelTotal"
        Me.LabelTotal.Size = New System.Drawing.Size(91, 13)
        Me.LabelTotal.TabIndex = 79
        Me.LabelTotal.Text = "Total Records :"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(2, 251)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1027, 330)
        Me.TabControl1.TabIndex = 90
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgvData)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1019, 304)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Total Employee from Device"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgvDup)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1019, 304)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Duplicate record from Device"
        Me.TabPage2.UseVisualStyleBackColor = True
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
        Me.dgvDup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDup.GridDateFormat = Nothing
        Me.dgvDup.Location = New System.Drawing.Point(3, 3)
        Me.dgvDup.Name = "dgvDup"
        Me.dgvDup.ReadOnly = True
        Me.dgvDup.RowHeadersVisible = False
        Me.dgvDup.Size = New System.Drawing.Size(1013, 298)
        Me.dgvDup.TabIndex = 64
        '
        'btn_ClearSearch1
        '
        Me.btn_ClearSearch1.BackColor = System.Drawing.SystemColors.Control
        Me.btn_ClearSearch1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_ClearSearch1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearSearch1.ForeColor = System.Drawing.Color.White
        Me.btn_ClearSearch1.Image = My.Resources.Resources.cross_script
        Me.btn_ClearSearch1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ClearSearch1.Location = New System.Drawing.Point(288, 225)
        Me.btn_ClearSearch1.Name = "btn_ClearSearch1"
        Me.btn_ClearSearch1.Size = New System.Drawing.Size(24, 20)
        Me.btn_ClearSearch1.TabIndex = 91
        Me.btn_ClearSearch1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ClearSearch1.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 228)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 14)
        Me.Label2.TabIndex = 92
        Me.Label2.Text = "Search Card No"
        '
        'frmEmpFrmDevice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1031, 605)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btn_ClearSearch1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.txt_Search1)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.dgvDev)
        Me.Controls.Add(Me.pbDisp)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.btnDownload)
        Me.Controls.Add(Me.LabelTotal)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmEmpFrmDevice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmEmpFrmDevice"
        CType(Me.dgvDev, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgvDup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_Search1 As CustomTextBox.CustomTextBox
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents dgvDev As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents pbDisp As System.Windows.Forms.ProgressBar
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents btnDownload As System.Windows.Forms.Button
    Friend WithEvents dgvData As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents LabelTotal As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgvDup As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_ClearSearch1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
