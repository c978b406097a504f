<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SmsApi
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
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.txt_remarks = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_sname = New CustomTextBox.CustomTextBox(Me.components)
        Me.txt_name = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rtxtAPI = New System.Windows.Forms.RichTextBox()
        Me.rtxtMSG = New System.Windows.Forms.RichTextBox()
        Me.dgvFields = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.btn_CheckApi = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnl_Header.SuspendLayout()
        CType(Me.dgvFields, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.pnl_Header.Size = New System.Drawing.Size(837, 34)
        Me.pnl_Header.TabIndex = 17
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 7)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(171, 19)
        Me.lbl_Header.TabIndex = 0
        Me.lbl_Header.Text = "SMS API Configuration"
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
        Me.btn_Exit.Location = New System.Drawing.Point(753, 1)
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
        Me.btn_Save.Image = Global.talleNex.My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(671, 1)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'txt_remarks
        '
        Me.txt_remarks.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AT_NONE
        Me.txt_remarks.CustomInputTypeString = Nothing
        Me.txt_remarks.DisabledBackColor = System.Drawing.Color.White
        Me.txt_remarks.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_remarks.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_ALPHANUMERIC_ALL
        Me.txt_remarks.IsValidated = False
        Me.txt_remarks.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_remarks.Location = New System.Drawing.Point(99, 69)
        Me.txt_remarks.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_remarks.MandatoryField = False
        Me.txt_remarks.MaxLength = 200
        Me.txt_remarks.Name = "txt_remarks"
        Me.txt_remarks.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KT_PRE_NONE
        Me.txt_remarks.RegularExpression = Nothing
        Me.txt_remarks.RegularExpressionErrorMessage = Nothing
        Me.txt_remarks.ShowMessage = True
        Me.txt_remarks.Size = New System.Drawing.Size(736, 22)
        Me.txt_remarks.TabIndex = 2
        '
        'txt_sname
        '
        Me.txt_sname.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AT_NONE
        Me.txt_sname.CustomInputTypeString = Nothing
        Me.txt_sname.DisabledBackColor = System.Drawing.Color.White
        Me.txt_sname.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_sname.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_sname.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_ALPHANUMERIC_ALL
        Me.txt_sname.IsValidated = False
        Me.txt_sname.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_sname.Location = New System.Drawing.Point(510, 44)
        Me.txt_sname.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_sname.MandatoryField = False
        Me.txt_sname.MaxLength = 30
        Me.txt_sname.Name = "txt_sname"
        Me.txt_sname.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KT_PRE_NONE
        Me.txt_sname.RegularExpression = Nothing
        Me.txt_sname.RegularExpressionErrorMessage = Nothing
        Me.txt_sname.ShowMessage = True
        Me.txt_sname.Size = New System.Drawing.Size(325, 22)
        Me.txt_sname.TabIndex = 1
        '
        'txt_name
        '
        Me.txt_name.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.KTB_AT_NONE
        Me.txt_name.CustomInputTypeString = Nothing
        Me.txt_name.DisabledBackColor = System.Drawing.Color.White
        Me.txt_name.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_name.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_name.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_IT_ALPHANUMERIC_ALL
        Me.txt_name.IsValidated = False
        Me.txt_name.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_name.Location = New System.Drawing.Point(99, 44)
        Me.txt_name.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_name.MandatoryField = False
        Me.txt_name.MaxLength = 50
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KT_PRE_NONE
        Me.txt_name.RegularExpression = Nothing
        Me.txt_name.RegularExpressionErrorMessage = Nothing
        Me.txt_name.ShowMessage = True
        Me.txt_name.Size = New System.Drawing.Size(327, 22)
        Me.txt_name.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(432, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 14)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "Short Name"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 14)
        Me.Label4.TabIndex = 84
        Me.Label4.Text = "Remarks"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 14)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "API Name"
        '
        'rtxtAPI
        '
        Me.rtxtAPI.Location = New System.Drawing.Point(99, 95)
        Me.rtxtAPI.MaxLength = 160
        Me.rtxtAPI.Name = "rtxtAPI"
        Me.rtxtAPI.Size = New System.Drawing.Size(327, 201)
        Me.rtxtAPI.TabIndex = 3
        Me.rtxtAPI.Text = ""
        '
        'rtxtMSG
        '
        Me.rtxtMSG.Location = New System.Drawing.Point(510, 97)
        Me.rtxtMSG.MaxLength = 160
        Me.rtxtMSG.Name = "rtxtMSG"
        Me.rtxtMSG.Size = New System.Drawing.Size(327, 199)
        Me.rtxtMSG.TabIndex = 5
        Me.rtxtMSG.Text = ""
        '
        'dgvFields
        '
        Me.dgvFields.AllowUserToAddRows = False
        Me.dgvFields.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvFields.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgvFields.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgvFields.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgvFields.CellForeColor = System.Drawing.Color.Black
        Me.dgvFields.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFields.GridDateFormat = Nothing
        Me.dgvFields.Location = New System.Drawing.Point(99, 302)
        Me.dgvFields.Name = "dgvFields"
        Me.dgvFields.RowHeadersVisible = False
        Me.dgvFields.Size = New System.Drawing.Size(736, 176)
        Me.dgvFields.TabIndex = 6
        '
        'btn_CheckApi
        '
        Me.btn_CheckApi.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_CheckApi.Location = New System.Drawing.Point(432, 136)
        Me.btn_CheckApi.Name = "btn_CheckApi"
        Me.btn_CheckApi.Size = New System.Drawing.Size(72, 116)
        Me.btn_CheckApi.TabIndex = 4
        Me.btn_CheckApi.Text = "&Validate"
        Me.btn_CheckApi.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label3.Location = New System.Drawing.Point(0, 479)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(837, 21)
        Me.Label3.TabIndex = 86
        Me.Label3.Text = "F9 -> Add New Row  ||  F10 -> Remove Field"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm_SmsApi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(837, 500)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btn_CheckApi)
        Me.Controls.Add(Me.dgvFields)
        Me.Controls.Add(Me.rtxtMSG)
        Me.Controls.Add(Me.rtxtAPI)
        Me.Controls.Add(Me.txt_remarks)
        Me.Controls.Add(Me.txt_sname)
        Me.Controls.Add(Me.txt_name)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_SmsApi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_SmsApi"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.dgvFields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents txt_remarks As CustomTextBox.CustomTextBox
    Friend WithEvents txt_sname As CustomTextBox.CustomTextBox
    Friend WithEvents txt_name As CustomTextBox.CustomTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rtxtAPI As System.Windows.Forms.RichTextBox
    Friend WithEvents rtxtMSG As System.Windows.Forms.RichTextBox
    Friend WithEvents dgvFields As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents btn_CheckApi As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
