<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConsumedCompoff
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
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.Dgv_Consumed = New CustomGridView.CustomGridView.CustomGridView(Me.components)
        Me.dtp_FromConsumed = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtp_ToConsumed = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnl_Header.SuspendLayout()
        CType(Me.Dgv_Consumed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(800, 36)
        Me.pnl_Header.TabIndex = 16
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 8)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(116, 14)
        Me.lbl_Header.TabIndex = 7
        Me.lbl_Header.Text = "Consumed Details"
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(703, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(93, 32)
        Me.btn_Exit.TabIndex = 6
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'Dgv_Consumed
        '
        Me.Dgv_Consumed.AllowUserToAddRows = False
        Me.Dgv_Consumed.AllowUserToDeleteRows = False
        Me.Dgv_Consumed.AllowUserToResizeRows = False
        Me.Dgv_Consumed.BackgroundColor = System.Drawing.Color.SeaShell
        Me.Dgv_Consumed.CellBackgroundColor = System.Drawing.Color.RoyalBlue
        Me.Dgv_Consumed.CellEditColorAfter = System.Drawing.Color.DarkGray
        Me.Dgv_Consumed.CellEditColorBegin = System.Drawing.Color.Chocolate
        Me.Dgv_Consumed.CellForeColor = System.Drawing.Color.White
        Me.Dgv_Consumed.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgv_Consumed.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Dgv_Consumed.GridDateFormat = Nothing
        Me.Dgv_Consumed.Location = New System.Drawing.Point(0, 89)
        Me.Dgv_Consumed.MultiSelect = False
        Me.Dgv_Consumed.Name = "Dgv_Consumed"
        Me.Dgv_Consumed.RowHeadersVisible = False
        Me.Dgv_Consumed.Size = New System.Drawing.Size(800, 371)
        Me.Dgv_Consumed.TabIndex = 60
        '
        'dtp_FromConsumed
        '
        Me.dtp_FromConsumed.CustomFormat = "dd/MM/yyyy"
        Me.dtp_FromConsumed.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_FromConsumed.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_FromConsumed.Location = New System.Drawing.Point(112, 50)
        Me.dtp_FromConsumed.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtp_FromConsumed.Name = "dtp_FromConsumed"
        Me.dtp_FromConsumed.Size = New System.Drawing.Size(119, 22)
        Me.dtp_FromConsumed.TabIndex = 61
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(44, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 14)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "From Date"
        '
        'dtp_ToConsumed
        '
        Me.dtp_ToConsumed.CustomFormat = "dd/MM/yyyy"
        Me.dtp_ToConsumed.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_ToConsumed.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_ToConsumed.Location = New System.Drawing.Point(327, 50)
        Me.dtp_ToConsumed.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dtp_ToConsumed.Name = "dtp_ToConsumed"
        Me.dtp_ToConsumed.Size = New System.Drawing.Size(119, 22)
        Me.dtp_ToConsumed.TabIndex = 63
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(271, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 14)
        Me.Label4.TabIndex = 64
        Me.Label4.Text = "To Date"
        '
        'frmConsumedCompoff
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 460)
        Me.Controls.Add(Me.dtp_ToConsumed)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dtp_FromConsumed)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Dgv_Consumed)
        Me.Controls.Add(Me.pnl_Header)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmConsumedCompoff"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmConsumedCompoff"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.Dgv_Consumed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents Dgv_Consumed As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents dtp_FromConsumed As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtp_ToConsumed As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
