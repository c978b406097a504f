<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserList
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgUser = New System.Windows.Forms.DataGridView()
        Me.csmUser = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelUser = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.dgUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.csmUser.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(3, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(193, 25)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "User Information"
        '
        'dgUser
        '
        Me.dgUser.AllowUserToAddRows = False
        Me.dgUser.AllowUserToDeleteRows = False
        Me.dgUser.AllowUserToResizeColumns = False
        Me.dgUser.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgUser.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgUser.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgUser.BackgroundColor = System.Drawing.Color.DarkSeaGreen
        Me.dgUser.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.dgUser.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgUser.ContextMenuStrip = Me.csmUser
        Me.dgUser.Location = New System.Drawing.Point(3, 72)
        Me.dgUser.Name = "dgUser"
        Me.dgUser.ReadOnly = True
        Me.dgUser.Size = New System.Drawing.Size(679, 373)
        Me.dgUser.TabIndex = 4
        '
        'csmUser
        '
        Me.csmUser.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewUser, Me.EditUser, Me.DeleteUser, Me.CancelUser})
        Me.csmUser.Name = "csmStaff"
        Me.csmUser.Size = New System.Drawing.Size(142, 92)
        '
        'NewUser
        '
        Me.NewUser.Name = "NewUser"
        Me.NewUser.Size = New System.Drawing.Size(141, 22)
        Me.NewUser.Text = "&New User"
        '
        'EditUser
        '
        Me.EditUser.Name = "EditUser"
        Me.EditUser.Size = New System.Drawing.Size(141, 22)
        Me.EditUser.Text = "&Edit User"
        '
        'DeleteUser
        '
        Me.DeleteUser.Name = "DeleteUser"
        Me.DeleteUser.Size = New System.Drawing.Size(141, 22)
        Me.DeleteUser.Text = "&Delete User"
        '
        'CancelUser
        '
        Me.CancelUser.Name = "CancelUser"
        Me.CancelUser.Size = New System.Drawing.Size(141, 22)
        Me.CancelUser.Text = "&Cancel"
        '
        'UserList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.dgUser)
        Me.Controls.Add(Me.Label1)
        Me.Name = "UserList"
        Me.Size = New System.Drawing.Size(694, 458)
        CType(Me.dgUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.csmUser.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgUser As System.Windows.Forms.DataGridView
    Friend WithEvents csmUser As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NewUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelUser As System.Windows.Forms.ToolStripMenuItem
End Class
