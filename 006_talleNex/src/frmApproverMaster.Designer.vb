<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmApproverMaster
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
        Me.components = New System.ComponentModel.Container
        Me.grpApprovaltype = New System.Windows.Forms.GroupBox
        Me.chkOD = New System.Windows.Forms.CheckBox
        Me.chkAtten = New System.Windows.Forms.CheckBox
        Me.chkLeaveApproval = New System.Windows.Forms.CheckBox
        Me.pnl_Header = New System.Windows.Forms.Panel
        Me.lbl_Header = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.rbtnNormal = New System.Windows.Forms.RadioButton
        Me.rbtnSuper = New System.Windows.Forms.RadioButton
        Me.btn_Select = New System.Windows.Forms.Button
        Me.ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.grpApprovaltype.SuspendLayout()
        Me.pnl_Header.SuspendLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpApprovaltype
        '
        Me.grpApprovaltype.Controls.Add(Me.chkOD)
        Me.grpApprovaltype.Controls.Add(Me.chkAtten)
        Me.grpApprovaltype.Controls.Add(Me.chkLeaveApproval)
        Me.grpApprovaltype.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpApprovaltype.Location = New System.Drawing.Point(55, 38)
        Me.grpApprovaltype.Name = "grpApprovaltype"
        Me.grpApprovaltype.Size = New System.Drawing.Size(334, 13)
        Me.grpApprovaltype.TabIndex = 0
        Me.grpApprovaltype.TabStop = False
        Me.grpApprovaltype.Text = "Approval Type"
        '
        'chkOD
        '
        Me.chkOD.AutoSize = True
        Me.chkOD.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkOD.Location = New System.Drawing.Point(338, 20)
        Me.chkOD.Name = "chkOD"
        Me.chkOD.Size = New System.Drawing.Size(123, 18)
        Me.chkOD.TabIndex = 2
        Me.chkOD.Text = "On Duty Approval"
        Me.chkOD.UseVisualStyleBackColor = True
        '
        'chkAtten
        '
        Me.chkAtten.AutoSize = True
        Me.chkAtten.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkAtten.Location = New System.Drawing.Point(170, 20)
        Me.chkAtten.Name = "chkAtten"
        Me.chkAtten.Size = New System.Drawing.Size(142, 18)
        Me.chkAtten.TabIndex = 1
        Me.chkAtten.Text = "Attendance Approval"
        Me.chkAtten.UseVisualStyleBackColor = True
        '
        'chkLeaveApproval
        '
        Me.chkLeaveApproval.AutoSize = True
        Me.chkLeaveApproval.Checked = True
        Me.chkLeaveApproval.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLeaveApproval.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.chkLeaveApproval.Location = New System.Drawing.Point(10, 22)
        Me.chkLeaveApproval.Name = "chkLeaveApproval"
        Me.chkLeaveApproval.Size = New System.Drawing.Size(109, 18)
        Me.chkLeaveApproval.TabIndex = 0
        Me.chkLeaveApproval.Text = "Leave Approval"
        Me.chkLeaveApproval.UseVisualStyleBackColor = True
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnl_Header.Controls.Add(Me.lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btnExit)
        Me.pnl_Header.Controls.Add(Me.btnSave)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(438, 34)
        Me.pnl_Header.TabIndex = 15
        '
        'lbl_Header
        '
        Me.lbl_Header.AutoSize = True
        Me.lbl_Header.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.White
        Me.lbl_Header.Location = New System.Drawing.Point(3, 8)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(120, 16)
        Me.lbl_Header.TabIndex = 9
        Me.lbl_Header.Text = "Approver Master"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Image = My.Resources.Resources.close
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(356, 1)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 30)
        Me.btnExit.TabIndex = 1
        Me.btnExit.Text = "E&xit"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Image = My.Resources.Resources.Save_icon
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(275, 1)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 30)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "&Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 14)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Approval Name"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(120, 65)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(231, 22)
        Me.txtUserName.TabIndex = 0
        '
        'rbtnNormal
        '
        Me.rbtnNormal.AutoSize = True
        Me.rbtnNormal.Checked = True
        Me.rbtnNormal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnNormal.Location = New System.Drawing.Point(120, 109)
        Me.rbtnNormal.Name = "rbtnNormal"
        Me.rbtnNormal.Size = New System.Drawing.Size(90, 18)
        Me.rbtnNormal.TabIndex = 0
        Me.rbtnNormal.TabStop = True
        Me.rbtnNormal.Text = "Normal User"
        Me.rbtnNormal.UseVisualStyleBackColor = True
        '
        'rbtnSuper
        '
        Me.rbtnSuper.AutoSize = True
        Me.rbtnSuper.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnSuper.Location = New System.Drawing.Point(264, 109)
        Me.rbtnSuper.Name = "rbtnSuper"
        Me.rbtnSuper.Size = New System.Drawing.Size(85, 18)
        Me.rbtnSuper.TabIndex = 0
        Me.rbtnSuper.Text = "Super User"
        Me.rbtnSuper.UseVisualStyleBackColor = True
        '
        'btn_Select
        '
        Me.btn_Select.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Select.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Select.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btn_Select.FlatAppearance.BorderSize = 2
        Me.btn_Select.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Select.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Select.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Select.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Select.ForeColor = System.Drawing.Color.White
        Me.btn_Select.Image = My.Resources.Resources.Ok_icon
        Me.btn_Select.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Select.Location = New System.Drawing.Point(353, 62)
        Me.btn_Select.Name = "btn_Select"
        Me.btn_Select.Size = New System.Drawing.Size(80, 30)
        Me.btn_Select.TabIndex = 1
        Me.btn_Select.Text = "&Select"
        Me.btn_Select.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Select.UseVisualStyleBackColor = False
        '
        'ep
        '
        Me.ep.ContainerControl = Me
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(25, 111)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 14)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Role Type"
        '
        'frmApproverMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(438, 202)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.rbtnNormal)
        Me.Controls.Add(Me.rbtnSuper)
        Me.Controls.Add(Me.btn_Select)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.grpApprovaltype)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmApproverMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmApproverMaster"
        Me.grpApprovaltype.ResumeLayout(False)
        Me.grpApprovaltype.PerformLayout()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        CType(Me.ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpApprovaltype As System.Windows.Forms.GroupBox
    Friend WithEvents chkOD As System.Windows.Forms.CheckBox
    Friend WithEvents chkAtten As System.Windows.Forms.CheckBox
    Friend WithEvents chkLeaveApproval As System.Windows.Forms.CheckBox
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents rbtnNormal As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnSuper As System.Windows.Forms.RadioButton
    Friend WithEvents btn_Select As System.Windows.Forms.Button
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
