<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportTxtNew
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportTxtNew))
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_TotalRecord = New System.Windows.Forms.Label()
        Me.lbl_TotalEmp = New System.Windows.Forms.Label()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.txtPath = New CustomTextBox.CustomTextBox(Me.components)
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.txt_Search = New CustomTextBox.CustomTextBox(Me.components)
        Me.lbl_Search = New System.Windows.Forms.Label()
        Me.dgvDisp = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpFrom = New CustomDateTimePicker()
        Me.dtpTo = New CustomDateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboDtFormat = New System.Windows.Forms.ComboBox()
        Me.cboDeviceName = New CustomComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Timer_VidoHelp = New System.Windows.Forms.Timer(Me.components)
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgvDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.Controls.Add(Me.lbl_TotalRecord)
        Me.pnl_Header.Controls.Add(Me.lbl_TotalEmp)
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btnSave)
        Me.pnl_Header.Controls.Add(Me.btnExit)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(875, 33)
        Me.pnl_Header.TabIndex = 73
        '
        'lbl_TotalRecord
        '
        Me.lbl_TotalRecord.AutoSize = True
        Me.lbl_TotalRecord.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TotalRecord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_TotalRecord.Location = New System.Drawing.Point(504, 9)
        Me.lbl_TotalRecord.Name = "lbl_TotalRecord"
        Me.lbl_TotalRecord.Size = New System.Drawing.Size(75, 16)
        Me.lbl_TotalRecord.TabIndex = 249
        Me.lbl_TotalRecord.Text = "Total Punch"
        '
        'lbl_TotalEmp
        '
        Me.lbl_TotalEmp.AutoSize = True
        Me.lbl_TotalEmp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TotalEmp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_TotalEmp.Location = New System.Drawing.Point(341, 9)
        Me.lbl_TotalEmp.Name = "lbl_TotalEmp"
        Me.lbl_TotalEmp.Size = New System.Drawing.Size(96, 16)
        Me.lbl_TotalEmp.TabIndex = 248
        Me.lbl_TotalEmp.Text = "Total Employee"
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 9)
        Me.lbl_Header.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(220, 16)
        Me.lbl_Header.TabIndex = 247
        Me.lbl_Header.Text = "Import Attendance from AGL File"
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
        Me.btnSave.Image = My.Resources.Save_icon
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(731, 2)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(70, 30)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = False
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
        Me.btnExit.Image = My.Resources.close
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(803, 2)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(70, 30)
        Me.btnExit.TabIndex = 55
        Me.btnExit.Text = "E&xit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'txtPath
        '
        Me.txtPath.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.AF_UPPERCASE
        Me.txtPath.CustomInputTypeString = Nothing
        Me.txtPath.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txtPath.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txtPath.EnterFocusColor = System.Drawing.Color.Empty
        Me.txtPath.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.IT_ALPHANUMERIC
        Me.txtPath.IsValidated = False
        Me.txtPath.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtPath.Location = New System.Drawing.Point(367, 66)
        Me.txtPath.MandatoryColor = System.Drawing.Color.Empty
        Me.txtPath.MandatoryField = False
        Me.txtPath.Multiline = True
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P_NONE
        Me.txtPath.ReadOnly = True
        Me.txtPath.RegularExpression = Nothing
        Me.txtPath.RegularExpressionErrorMessage = Nothing
        Me.txtPath.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPath.ShowMessage = True
        Me.txtPath.Size = New System.Drawing.Size(413, 30)
        Me.txtPath.TabIndex = 75
        '
        'btnBrowse
        '
        Me.btnBrowse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBrowse.Location = New System.Drawing.Point(782, 66)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(91, 30)
        Me.btnBrowse.TabIndex = 76
        Me.btnBrowse.Text = "&Select File "
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'txt_Search
        '
        Me.txt_Search.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.AF_UPPERCASE
        Me.txt_Search.CustomInputTypeString = Nothing
        Me.txt_Search.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.txt_Search.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.txt_Search.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.IT_ALPHANUMERIC
        Me.txt_Search.IsValidated = False
        Me.txt_Search.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_Search.Location = New System.Drawing.Point(1, 72)
        Me.txt_Search.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_Search.MandatoryField = False
        Me.txt_Search.Name = "txt_Search"
        Me.txt_Search.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.P_NONE
        Me.txt_Search.RegularExpression = Nothing
        Me.txt_Search.RegularExpressionErrorMessage = Nothing
        Me.txt_Search.ShowMessage = True
        Me.txt_Search.Size = New System.Drawing.Size(172, 22)
        Me.txt_Search.TabIndex = 78
        '
        'lbl_Search
        '
        Me.lbl_Search.AutoSize = True
        Me.lbl_Search.Location = New System.Drawing.Point(179, 75)
        Me.lbl_Search.Name = "lbl_Search"
        Me.lbl_Search.Size = New System.Drawing.Size(54, 14)
        Me.lbl_Search.TabIndex = 77
        Me.lbl_Search.Text = "Filter ON"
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
        Me.dgvDisp.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dgvDisp.GridDateFormat = Nothing
        Me.dgvDisp.Location = New System.Drawing.Point(0, 97)
        Me.dgvDisp.Name = "dgvDisp"
        Me.dgvDisp.ReadOnly = True
        Me.dgvDisp.RowHeadersVisible = False
        Me.dgvDisp.Size = New System.Drawing.Size(875, 503)
        Me.dgvDisp.TabIndex = 79
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(567, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 14)
        Me.Label1.TabIndex = 80
        Me.Label1.Text = "From Date"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(727, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 14)
        Me.Label2.TabIndex = 81
        Me.Label2.Text = "To Date"
        '
        'dtpFrom
        '
        Me.dtpFrom.CustomFormat = "dd/MM/yyyy"
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Location = New System.Drawing.Point(633, 39)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(90, 22)
        Me.dtpFrom.TabIndex = 82
        '
        'dtpTo
        '
        Me.dtpTo.CustomFormat = "dd/MM/yyyy"
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Location = New System.Drawing.Point(781, 39)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(90, 22)
        Me.dtpTo.TabIndex = 83
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(362, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 14)
        Me.Label3.TabIndex = 84
        Me.Label3.Text = "Date Format"
        '
        'cboDtFormat
        '
        Me.cboDtFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDtFormat.FormattingEnabled = True
        Me.cboDtFormat.Items.AddRange(New Object() {"DD/MM/YYYY", "DD-MM-YYYY", "DD.MM.YYYY", "DD/MM/YY", "DD-MM-YY", "DD.MM.YY", "MM/DD/YYYY", "MM-DD-YYYY", "MM.DD.YYYY", "MM/DD/YY", "MM-DD-YY", "MM.DD.YY", "YYYY/MM/DD", "YYYY-MM-DD", "YYYY.MM.DD", "YY/MM/DD", "YY-MM-DD", "YY.MM.DD", "YYYY/DD/MM", "YYYY-DD-MM", "YYYY.DD.MM", "YY/DD/MM", "YY-DD-MM", "YY.DD.MM"})
        Me.cboDtFormat.Location = New System.Drawing.Point(443, 38)
        Me.cboDtFormat.Name = "cboDtFormat"
        Me.cboDtFormat.Size = New System.Drawing.Size(120, 22)
        Me.cboDtFormat.TabIndex = 85
        '
        'cboDeviceName
        '
        Me.cboDeviceName.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboDeviceName.ArrowColor = System.Drawing.Color.Black
        Me.cboDeviceName.BindedControl = CType(resources.GetObject("cboDeviceName.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.cboDeviceName.BorderStyle = CustomComboBox.TipiBordi.Flat
        Me.cboDeviceName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboDeviceName.ColumnNum = 4
        Me.cboDeviceName.ColumnWidth = "100; 100;100;0"
        Me.cboDeviceName.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboDeviceName.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboDeviceName.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboDeviceName.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboDeviceName.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboDeviceName.DisplayMember = "Text"
        Me.cboDeviceName.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboDeviceName.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cboDeviceName.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboDeviceName.DropDownForeColor = System.Drawing.Color.Black
        Me.cboDeviceName.DropDownStyle = CustomComboBox.CustomDropDownStyle.Standard
        Me.cboDeviceName.DropDownWidth = 420
        Me.cboDeviceName.GridLineColor = System.Drawing.Color.Black
        Me.cboDeviceName.GridLineHorizontal = True
        Me.cboDeviceName.GridLineVertical = True
        Me.cboDeviceName.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cboDeviceName.HighlightBorderOnMouseEvents = True
        Me.cboDeviceName.LoadingType = CustomComboBox.CaricamentoCombo.Text
        Me.cboDeviceName.Location = New System.Drawing.Point(86, 38)
        Me.cboDeviceName.ManagingFastMouseMoving = True
        Me.cboDeviceName.ManagingFastMouseMovingInterval = 30
        Me.cboDeviceName.Name = "cboDeviceName"
        Me.cboDeviceName.NormalBorderColor = System.Drawing.Color.Black
        Me.cboDeviceName.SelectedItem = Nothing
        Me.cboDeviceName.SelectedValue = Nothing
        Me.cboDeviceName.Size = New System.Drawing.Size(270, 23)
        Me.cboDeviceName.TabIndex = 87
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(1, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 16)
        Me.Label8.TabIndex = 86
        Me.Label8.Text = "Select Device"
        '
        'Timer_VidoHelp
        '
        Me.Timer_VidoHelp.Enabled = True
        Me.Timer_VidoHelp.Interval = 700
        '
        'frmImportTxtNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(875, 600)
        Me.ControlBox = False
        Me.Controls.Add(Me.cboDeviceName)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cboDtFormat)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtpTo)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgvDisp)
        Me.Controls.Add(Me.txt_Search)
        Me.Controls.Add(Me.lbl_Search)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MinimizeBox = False
        Me.Name = "frmImportTxtNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmImportTxt"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgvDisp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents txtPath As CustomTextBox.CustomTextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents dgvDisp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboDtFormat As System.Windows.Forms.ComboBox
    Friend WithEvents cboDeviceName As CustomComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalEmp As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalRecord As System.Windows.Forms.Label
    Friend WithEvents Timer_VidoHelp As System.Windows.Forms.Timer
End Class
