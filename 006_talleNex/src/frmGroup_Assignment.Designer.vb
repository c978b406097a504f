<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGroup_Assignment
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
        Me.dgv_Master = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_ShortName = New CustomTextBox.CustomTextBox(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_GroupName = New CustomTextBox.CustomTextBox(Me.components)
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.dtp_Applicable = New CustomDateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.dgv_Master, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Header.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgv_Master
        '
        Me.dgv_Master.AllowUserToAddRows = False
        Me.dgv_Master.AllowUserToDeleteRows = False
        Me.dgv_Master.BackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Master.CellBackgroundColor = System.Drawing.Color.SeaShell
        Me.dgv_Master.CellEditColorAfter = System.Drawing.Color.SeaShell
        Me.dgv_Master.CellEditColorBegin = System.Drawing.Color.SeaShell
        Me.dgv_Master.CellForeColor = System.Drawing.Color.Black
        Me.dgv_Master.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Master.GridDateFormat = Nothing
        Me.dgv_Master.Location = New System.Drawing.Point(2, 88)
        Me.dgv_Master.Name = "dgv_Master"
        Me.dgv_Master.RowHeadersVisible = False
        Me.dgv_Master.Size = New System.Drawing.Size(496, 175)
        Me.dgv_Master.TabIndex = 230
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(296, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 14)
        Me.Label2.TabIndex = 235
        Me.Label2.Text = "Short Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_ShortName
        '
        Me.txt_ShortName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_ShortName.CustomInputTypeString = Nothing
        Me.txt_ShortName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_ShortName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_ShortName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_ShortName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.TEXT
        Me.txt_ShortName.IsValidated = False
        Me.txt_ShortName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_ShortName.Location = New System.Drawing.Point(371, 61)
        Me.txt_ShortName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_ShortName.MandatoryField = False
        Me.txt_ShortName.MaxLength = 20
        Me.txt_ShortName.Name = "txt_ShortName"
        Me.txt_ShortName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_ShortName.RegularExpression = Nothing
        Me.txt_ShortName.RegularExpressionErrorMessage = Nothing
        Me.txt_ShortName.ShowMessage = True
        Me.txt_ShortName.Size = New System.Drawing.Size(104, 21)
        Me.txt_ShortName.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(1, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 14)
        Me.Label1.TabIndex = 234
        Me.Label1.Text = "Shift Group Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_GroupName
        '
        Me.txt_GroupName.AutoFormat = CustomTextBox.CustomTextBox.KTB_AUTOFORMAT_SETTINGS.NONE
        Me.txt_GroupName.CustomInputTypeString = Nothing
        Me.txt_GroupName.DisabledBackColor = System.Drawing.Color.White
        Me.txt_GroupName.DisabledForeColor = System.Drawing.Color.Black
        Me.txt_GroupName.EnterFocusColor = System.Drawing.Color.Empty
        Me.txt_GroupName.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.TEXT
        Me.txt_GroupName.IsValidated = False
        Me.txt_GroupName.LeaveFocusColor = System.Drawing.Color.Empty
        Me.txt_GroupName.Location = New System.Drawing.Point(108, 61)
        Me.txt_GroupName.MandatoryColor = System.Drawing.Color.Empty
        Me.txt_GroupName.MandatoryField = False
        Me.txt_GroupName.MaxLength = 50
        Me.txt_GroupName.Name = "txt_GroupName"
        Me.txt_GroupName.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.NONE
        Me.txt_GroupName.RegularExpression = Nothing
        Me.txt_GroupName.RegularExpressionErrorMessage = Nothing
        Me.txt_GroupName.ShowMessage = True
        Me.txt_GroupName.Size = New System.Drawing.Size(162, 21)
        Me.txt_GroupName.TabIndex = 1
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
        Me.pnl_Header.Size = New System.Drawing.Size(500, 33)
        Me.pnl_Header.TabIndex = 236
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(2, 5)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(142, 19)
        Me.lbl_Header.TabIndex = 244
        Me.lbl_Header.Text = "Shift Group Details"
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
        Me.btn_Exit.Location = New System.Drawing.Point(418, 0)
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
        Me.btn_Save.Image = My.Resources.Resources.Save_icon
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.Location = New System.Drawing.Point(336, 0)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 0
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'dtp_Applicable
        '
        Me.dtp_Applicable.CustomFormat = "MMM/yyyy"
        Me.dtp_Applicable.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Applicable.Location = New System.Drawing.Point(108, 35)
        Me.dtp_Applicable.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtp_Applicable.Name = "dtp_Applicable"
        Me.dtp_Applicable.ShowUpDown = True
        Me.dtp_Applicable.Size = New System.Drawing.Size(90, 21)
        Me.dtp_Applicable.TabIndex = 0
        Me.dtp_Applicable.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(1, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 14)
        Me.Label3.TabIndex = 238
        Me.Label3.Text = "Applicable Month"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(273, 65)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 14)
        Me.Label9.TabIndex = 239
        Me.Label9.Text = "*"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(477, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 14)
        Me.Label4.TabIndex = 240
        Me.Label4.Text = "*"
        '
        'frmGroup_Assignment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 265)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtp_Applicable)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_ShortName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_GroupName)
        Me.Controls.Add(Me.dgv_Master)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmGroup_Assignment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmGroup_Assignment"
        CType(Me.dgv_Master, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgv_Master As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_ShortName As CustomTextBox.CustomTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_GroupName As CustomTextBox.CustomTextBox
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents dtp_Applicable As CustomDateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
End Class
