<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_TemplateMaster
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtname = New System.Windows.Forms.TextBox
        Me.txtremarks = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.rtxtTeamplate = New System.Windows.Forms.RichTextBox
        Me.rtxtTemplateView = New System.Windows.Forms.RichTextBox
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.lbl_Header = New System.Windows.Forms.Label
        Me.btn_Exit = New System.Windows.Forms.Button
        Me.btn_Save = New System.Windows.Forms.Button
        Me.btn_tmView = New System.Windows.Forms.Button
        Me.btn_GntFromdate = New System.Windows.Forms.Button
        Me.btn_GntToDate = New System.Windows.Forms.Button
        Me.cbxEarly = New System.Windows.Forms.CheckBox
        Me.cbxLate = New System.Windows.Forms.CheckBox
        Me.dtpfromdate = New System.Windows.Forms.DateTimePicker
        Me.dtptodate = New System.Windows.Forms.DateTimePicker
        Me.pnl_Header.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 43)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 67)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 14)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Remarks"
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(74, 40)
        Me.txtname.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtname.MaxLength = 50
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(250, 22)
        Me.txtname.TabIndex = 4
        '
        'txtremarks
        '
        Me.txtremarks.Location = New System.Drawing.Point(74, 64)
        Me.txtremarks.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtremarks.MaxLength = 100
        Me.txtremarks.Name = "txtremarks"
        Me.txtremarks.Size = New System.Drawing.Size(486, 22)
        Me.txtremarks.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 94)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 14)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "From Date"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(370, 92)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 14)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "To Date"
        '
        'rtxtTeamplate
        '
        Me.rtxtTeamplate.Location = New System.Drawing.Point(3, 143)
        Me.rtxtTeamplate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rtxtTeamplate.Name = "rtxtTeamplate"
        Me.rtxtTeamplate.Size = New System.Drawing.Size(696, 166)
        Me.rtxtTeamplate.TabIndex = 12
        Me.rtxtTeamplate.Text = ""
        '
        'rtxtTemplateView
        '
        Me.rtxtTemplateView.Location = New System.Drawing.Point(2, 337)
        Me.rtxtTemplateView.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rtxtTemplateView.Name = "rtxtTemplateView"
        Me.rtxtTemplateView.ReadOnly = True
        Me.rtxtTemplateView.Size = New System.Drawing.Size(696, 166)
        Me.rtxtTemplateView.TabIndex = 13
        Me.rtxtTemplateView.Text = ""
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
        Me.pnl_Header.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(700, 34)
        Me.pnl_Header.TabIndex = 19
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(1, 5)
        Me.lbl_Header.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(126, 19)
        Me.lbl_Header.TabIndex = 7
        Me.lbl_Header.Text = "Template Master"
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
        Me.btn_Exit.Location = New System.Drawing.Point(617, 1)
        Me.btn_Exit.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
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
        Me.btn_Save.Location = New System.Drawing.Point(535, 1)
        Me.btn_Save.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 30)
        Me.btn_Save.TabIndex = 5
        Me.btn_Save.Text = "&Save"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'btn_tmView
        '
        Me.btn_tmView.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_tmView.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_tmView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_tmView.ForeColor = System.Drawing.Color.White
        Me.btn_tmView.Image = My.Resources.Resources.View
        Me.btn_tmView.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tmView.Location = New System.Drawing.Point(618, 310)
        Me.btn_tmView.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btn_tmView.Name = "btn_tmView"
        Me.btn_tmView.Size = New System.Drawing.Size(80, 25)
        Me.btn_tmView.TabIndex = 22
        Me.btn_tmView.Text = "&View"
        Me.btn_tmView.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_tmView.UseVisualStyleBackColor = False
        '
        'btn_GntFromdate
        '
        Me.btn_GntFromdate.Image = My.Resources.Resources._New
        Me.btn_GntFromdate.Location = New System.Drawing.Point(183, 90)
        Me.btn_GntFromdate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btn_GntFromdate.Name = "btn_GntFromdate"
        Me.btn_GntFromdate.Size = New System.Drawing.Size(24, 22)
        Me.btn_GntFromdate.TabIndex = 65
        Me.btn_GntFromdate.UseVisualStyleBackColor = True
        '
        'btn_GntToDate
        '
        Me.btn_GntToDate.Image = My.Resources.Resources._New
        Me.btn_GntToDate.Location = New System.Drawing.Point(536, 88)
        Me.btn_GntToDate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btn_GntToDate.Name = "btn_GntToDate"
        Me.btn_GntToDate.Size = New System.Drawing.Size(24, 22)
        Me.btn_GntToDate.TabIndex = 66
        Me.btn_GntToDate.UseVisualStyleBackColor = True
        '
        'cbxEarly
        '
        Me.cbxEarly.AutoSize = True
        Me.cbxEarly.Location = New System.Drawing.Point(74, 119)
        Me.cbxEarly.Name = "cbxEarly"
        Me.cbxEarly.Size = New System.Drawing.Size(151, 18)
        Me.cbxEarly.TabIndex = 71
        Me.cbxEarly.Text = "Early Departure Minute"
        Me.cbxEarly.UseVisualStyleBackColor = True
        '
        'cbxLate
        '
        Me.cbxLate.AutoSize = True
        Me.cbxLate.Location = New System.Drawing.Point(373, 119)
        Me.cbxLate.Name = "cbxLate"
        Me.cbxLate.Size = New System.Drawing.Size(132, 18)
        Me.cbxLate.TabIndex = 72
        Me.cbxLate.Text = "Late Arrival Minutes"
        Me.cbxLate.UseVisualStyleBackColor = True
        '
        'dtpfromdate
        '
        Me.dtpfromdate.CustomFormat = "dd/MM/yyyy"
        Me.dtpfromdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpfromdate.Location = New System.Drawing.Point(77, 90)
        Me.dtpfromdate.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpfromdate.Name = "dtpfromdate"
        Me.dtpfromdate.Size = New System.Drawing.Size(103, 22)
        Me.dtpfromdate.TabIndex = 6
        '
        'dtptodate
        '
        Me.dtptodate.CustomFormat = "dd/MM/yyyy"
        Me.dtptodate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtptodate.Location = New System.Drawing.Point(426, 88)
        Me.dtptodate.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtptodate.Name = "dtptodate"
        Me.dtptodate.Size = New System.Drawing.Size(106, 22)
        Me.dtptodate.TabIndex = 7
        '
        'frm_TemplateMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 505)
        Me.Controls.Add(Me.dtptodate)
        Me.Controls.Add(Me.dtpfromdate)
        Me.Controls.Add(Me.cbxLate)
        Me.Controls.Add(Me.cbxEarly)
        Me.Controls.Add(Me.btn_GntToDate)
        Me.Controls.Add(Me.btn_GntFromdate)
        Me.Controls.Add(Me.btn_tmView)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.rtxtTemplateView)
        Me.Controls.Add(Me.rtxtTeamplate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtremarks)
        Me.Controls.Add(Me.txtname)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frm_TemplateMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_TemplateMaster"
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents txtremarks As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rtxtTeamplate As System.Windows.Forms.RichTextBox
    Friend WithEvents rtxtTemplateView As System.Windows.Forms.RichTextBox
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents btn_tmView As System.Windows.Forms.Button
    Friend WithEvents btn_GntFromdate As System.Windows.Forms.Button
    Friend WithEvents btn_GntToDate As System.Windows.Forms.Button
    Friend WithEvents cbxEarly As System.Windows.Forms.CheckBox
    Friend WithEvents cbxLate As System.Windows.Forms.CheckBox
    Friend WithEvents dtpfromdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtptodate As System.Windows.Forms.DateTimePicker
End Class
