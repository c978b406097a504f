<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSchdeuler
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSchdeuler))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.dgvSchedulerDetail = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cboSchedulerType = New CustomComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.dtTime = New System.Windows.Forms.DateTimePicker()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.txtSchedulerName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSchedulerShorName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgvSchedulerDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 14)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Scheduler Type"
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btn_Save)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(347, 33)
        Me.pnl_Header.TabIndex = 15
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(3, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(129, 19)
        Me.lbl_Header.TabIndex = 7
        Me.lbl_Header.Text = "Scheduler Master"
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
        Me.btn_Exit.Location = New System.Drawing.Point(264, 0)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(80, 30)
        Me.btn_Exit.TabIndex = 6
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
        Me.btn_Save.Location = New System.Drawing.Point(179, 0)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 5
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'dgvSchedulerDetail
        '
        Me.dgvSchedulerDetail.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvSchedulerDetail.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvSchedulerDetail.CellEditColorAfter = System.Drawing.SystemColors.ActiveCaption
        Me.dgvSchedulerDetail.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgvSchedulerDetail.CellForeColor = System.Drawing.Color.Black
        Me.dgvSchedulerDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSchedulerDetail.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgvSchedulerDetail.GridDateFormat = Nothing
        Me.dgvSchedulerDetail.Location = New System.Drawing.Point(5, 177)
        Me.dgvSchedulerDetail.Name = "dgvSchedulerDetail"
        Me.dgvSchedulerDetail.RowHeadersVisible = False
        Me.dgvSchedulerDetail.Size = New System.Drawing.Size(337, 159)
        Me.dgvSchedulerDetail.TabIndex = 89
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(108, 26)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'cboSchedulerType
        '
        Me.cboSchedulerType.ArrowBoxColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboSchedulerType.ArrowColor = System.Drawing.Color.Green
        Me.cboSchedulerType.BindedControl = CType(resources.GetObject("cboSchedulerType.BindedControl"), CustomComboBox.ControlloAssociato)
        Me.cboSchedulerType.BorderStyle = CustomComboBox.TipiBordi.eFixedSingle
        Me.cboSchedulerType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboSchedulerType.ColumnNum = 3
        Me.cboSchedulerType.ColumnWidth = "121;0;0"
        Me.cboSchedulerType.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboSchedulerType.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboSchedulerType.DisabledBackColor = System.Drawing.Color.White
        Me.cboSchedulerType.DisabledBorderColor = System.Drawing.Color.Black
        Me.cboSchedulerType.DisabledForeColor = System.Drawing.Color.Black
        Me.cboSchedulerType.DisplayMember = "Text"
        Me.cboSchedulerType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboSchedulerType.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cboSchedulerType.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboSchedulerType.DropDownForeColor = System.Drawing.Color.Black
        Me.cboSchedulerType.DropDownStyle = CustomComboBox.CustomDropDownStyle.eDropDownList
        Me.cboSchedulerType.DropDownWidth = 141
        Me.cboSchedulerType.GridLineColor = System.Drawing.Color.LightGray
        Me.cboSchedulerType.GridLineHorizontal = False
        Me.cboSchedulerType.GridLineVertical = False
        Me.cboSchedulerType.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cboSchedulerType.HighlightBorderOnMouseEvents = True
        Me.cboSchedulerType.LoadingType = CustomComboBox.CaricamentoCombo.eNessuno
        Me.cboSchedulerType.Location = New System.Drawing.Point(111, 91)
        Me.cboSchedulerType.ManagingFastMouseMoving = True
        Me.cboSchedulerType.ManagingFastMouseMovingInterval = 30
        Me.cboSchedulerType.MaxLength = 100
        Me.cboSchedulerType.Name = "cboSchedulerType"
        Me.cboSchedulerType.NormalBorderColor = System.Drawing.Color.Black
        Me.cboSchedulerType.SelectedItem = Nothing
        Me.cboSchedulerType.SelectedValue = Nothing
        Me.cboSchedulerType.Size = New System.Drawing.Size(229, 23)
        Me.cboSchedulerType.TabIndex = 90
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 14)
        Me.Label2.TabIndex = 92
        Me.Label2.Text = "Time"
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.ForeColor = System.Drawing.Color.White
        Me.btnAdd.Image = My.Resources.Resources.plus
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdd.Location = New System.Drawing.Point(114, 23)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(63, 24)
        Me.btnAdd.TabIndex = 8
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnDelete)
        Me.Panel1.Controls.Add(Me.dtTime)
        Me.Panel1.Controls.Add(Me.btnModify)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.btnAdd)
        Me.Panel1.Location = New System.Drawing.Point(7, 120)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(333, 51)
        Me.Panel1.TabIndex = 99
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDelete.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnDelete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.ForeColor = System.Drawing.Color.White
        Me.btnDelete.Image = My.Resources.Resources.delete
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.Location = New System.Drawing.Point(255, 21)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(73, 24)
        Me.btnDelete.TabIndex = 102
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'dtTime
        '
        Me.dtTime.CustomFormat = "HH:mm"
        Me.dtTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTime.Location = New System.Drawing.Point(7, 23)
        Me.dtTime.Name = "dtTime"
        Me.dtTime.ShowUpDown = True
        Me.dtTime.Size = New System.Drawing.Size(66, 22)
        Me.dtTime.TabIndex = 101
        '
        'btnModify
        '
        Me.btnModify.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnModify.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnModify.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnModify.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnModify.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModify.ForeColor = System.Drawing.Color.White
        Me.btnModify.Image = My.Resources.Resources.edit
        Me.btnModify.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnModify.Location = New System.Drawing.Point(180, 22)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(73, 24)
        Me.btnModify.TabIndex = 99
        Me.btnModify.Text = "&Modify"
        Me.btnModify.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnModify.UseVisualStyleBackColor = False
        '
        'txtSchedulerName
        '
        Me.txtSchedulerName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTO_FORMAT_DEFAULT
        Me.txtSchedulerName.CustomInputTypeString = Nothing
        Me.txtSchedulerName.DisabledBackColor = System.Drawing.Color.White
        Me.txtSchedulerName.DisabledForeColor = System.Drawing.Color.Black
        Me.txtSchedulerName.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSchedulerName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchedulerName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALPHA_NUMERIC_NO_SPACE
        Me.txtSchedulerName.IsValidated = False
        Me.txtSchedulerName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtSchedulerName.Location = New System.Drawing.Point(111, 42)
        Me.txtSchedulerName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSchedulerName.MandatoryField = False
        Me.txtSchedulerName.MaxLength = 30
        Me.txtSchedulerName.Name = "txtSchedulerName"
        Me.txtSchedulerName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_0
        Me.txtSchedulerName.RegularExpression = Nothing
        Me.txtSchedulerName.RegularExpressionErrorMessage = Nothing
        Me.txtSchedulerName.ShowMessage = True
        Me.txtSchedulerName.Size = New System.Drawing.Size(229, 22)
        Me.txtSchedulerName.TabIndex = 101
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 16)
        Me.Label3.TabIndex = 100
        Me.Label3.Text = "Scheduler Name"
        '
        'txtSchedulerShorName
        '
        Me.txtSchedulerShorName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AUTO_FORMAT_DEFAULT
        Me.txtSchedulerShorName.CustomInputTypeString = Nothing
        Me.txtSchedulerShorName.DisabledBackColor = System.Drawing.Color.White
        Me.txtSchedulerShorName.DisabledForeColor = System.Drawing.Color.Black
        Me.txtSchedulerShorName.EnterFocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSchedulerShorName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchedulerShorName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_ALPHA_NUMERIC_NO_SPACE
        Me.txtSchedulerShorName.IsValidated = False
        Me.txtSchedulerShorName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txtSchedulerShorName.Location = New System.Drawing.Point(111, 67)
        Me.txtSchedulerShorName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtSchedulerShorName.MandatoryField = False
        Me.txtSchedulerShorName.MaxLength = 30
        Me.txtSchedulerShorName.Name = "txtSchedulerShorName"
        Me.txtSchedulerShorName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_PRECISION_0
        Me.txtSchedulerShorName.RegularExpression = Nothing
        Me.txtSchedulerShorName.RegularExpressionErrorMessage = Nothing
        Me.txtSchedulerShorName.ShowMessage = True
        Me.txtSchedulerShorName.Size = New System.Drawing.Size(229, 22)
        Me.txtSchedulerShorName.TabIndex = 103
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 16)
        Me.Label4.TabIndex = 102
        Me.Label4.Text = "Short Name"
        '
        'frmSchdeuler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(347, 339)
        Me.Controls.Add(Me.txtSchedulerShorName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtSchedulerName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cboSchedulerType)
        Me.Controls.Add(Me.dgvSchedulerDetail)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSchdeuler"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Leave Group Master"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgvSchedulerDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents dgvSchedulerDetail As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents cboSchedulerType As CustomComboBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents txtSchedulerName As CustomTextBox.CustomTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSchedulerShorName As CustomTextBox.CustomTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
