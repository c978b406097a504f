<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQueryAnalyzer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQueryAnalyzer))
        Me.txtQuery = New System.Windows.Forms.RichTextBox()
        Me.dgvResult = New System.Windows.Forms.DataGridView()
        Me.pnl_Query = New System.Windows.Forms.Panel()
        Me.lblError = New System.Windows.Forms.Label()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.btn_ViewLog = New System.Windows.Forms.Button()
        Me.pnl_Header = New System.Windows.Forms.Panel()
        Me.btn_Minimize = New System.Windows.Forms.Button()
        Me.btn_Trial = New System.Windows.Forms.Button()
        Me.Lbl_Header = New System.Windows.Forms.Label()
        Me.btn_Exit = New System.Windows.Forms.Button()
        CType(Me.dgvResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Query.SuspendLayout()
        Me.pnl_Header.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtQuery
        '
        Me.txtQuery.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQuery.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuery.ForeColor = System.Drawing.Color.Blue
        Me.txtQuery.Location = New System.Drawing.Point(2, 0)
        Me.txtQuery.Name = "txtQuery"
        Me.txtQuery.Size = New System.Drawing.Size(795, 245)
        Me.txtQuery.TabIndex = 0
        Me.txtQuery.Text = ""
        '
        'dgvResult
        '
        Me.dgvResult.AllowUserToAddRows = False
        Me.dgvResult.AllowUserToDeleteRows = False
        Me.dgvResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvResult.Location = New System.Drawing.Point(2, 311)
        Me.dgvResult.Name = "dgvResult"
        Me.dgvResult.RowHeadersVisible = False
        Me.dgvResult.Size = New System.Drawing.Size(796, 187)
        Me.dgvResult.TabIndex = 2
        '
        'pnl_Query
        '
        Me.pnl_Query.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Query.Controls.Add(Me.txtQuery)
        Me.pnl_Query.Controls.Add(Me.lblError)
        Me.pnl_Query.Location = New System.Drawing.Point(0, 37)
        Me.pnl_Query.Name = "pnl_Query"
        Me.pnl_Query.Size = New System.Drawing.Size(798, 272)
        Me.pnl_Query.TabIndex = 0
        '
        'lblError
        '
        Me.lblError.AutoSize = True
        Me.lblError.ForeColor = System.Drawing.Color.Red
        Me.lblError.Location = New System.Drawing.Point(3, 249)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(27, 14)
        Me.lblError.TabIndex = 3
        Me.lblError.Text = "Log"
        Me.lblError.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExecute.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btnExecute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExecute.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExecute.ForeColor = System.Drawing.Color.White
        Me.btnExecute.Image = My.Resources.Resources.Ok_icon
        Me.btnExecute.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExecute.Location = New System.Drawing.Point(435, 1)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(90, 30)
        Me.btnExecute.TabIndex = 0
        Me.btnExecute.Text = "&Execute"
        Me.btnExecute.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'btn_ViewLog
        '
        Me.btn_ViewLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ViewLog.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ViewLog.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_ViewLog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ViewLog.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ViewLog.ForeColor = System.Drawing.Color.White
        Me.btn_ViewLog.Image = My.Resources.Resources.View
        Me.btn_ViewLog.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ViewLog.Location = New System.Drawing.Point(614, 1)
        Me.btn_ViewLog.Name = "btn_ViewLog"
        Me.btn_ViewLog.Size = New System.Drawing.Size(90, 30)
        Me.btn_ViewLog.TabIndex = 3
        Me.btn_ViewLog.Text = "&View Log"
        Me.btn_ViewLog.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ViewLog.UseVisualStyleBackColor = True
        '
        'pnl_Header
        '
        Me.pnl_Header.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.pnl_Header.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnl_Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Header.Controls.Add(Me.btn_Minimize)
        Me.pnl_Header.Controls.Add(Me.btn_Trial)
        Me.pnl_Header.Controls.Add(Me.Lbl_Header)
        Me.pnl_Header.Controls.Add(Me.btn_ViewLog)
        Me.pnl_Header.Controls.Add(Me.btn_Exit)
        Me.pnl_Header.Controls.Add(Me.btnExecute)
        Me.pnl_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Header.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Header.Name = "pnl_Header"
        Me.pnl_Header.Size = New System.Drawing.Size(800, 35)
        Me.pnl_Header.TabIndex = 1
        '
        'btn_Minimize
        '
        Me.btn_Minimize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Minimize.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Minimize.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Minimize.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Minimize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Minimize.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Minimize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Minimize.Image = CType(resources.GetObject("btn_Minimize.Image"), System.Drawing.Image)
        Me.btn_Minimize.Location = New System.Drawing.Point(780, 1)
        Me.btn_Minimize.Name = "btn_Minimize"
        Me.btn_Minimize.Size = New System.Drawing.Size(17, 16)
        Me.btn_Minimize.TabIndex = 251
        Me.btn_Minimize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Minimize.UseVisualStyleBackColor = False
        '
        'btn_Trial
        '
        Me.btn_Trial.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Trial.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Trial.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Trial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Trial.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Trial.ForeColor = System.Drawing.Color.White
        Me.btn_Trial.Image = My.Resources.Resources.Save_icon
        Me.btn_Trial.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Trial.Location = New System.Drawing.Point(527, 1)
        Me.btn_Trial.Name = "btn_Trial"
        Me.btn_Trial.Size = New System.Drawing.Size(85, 30)
        Me.btn_Trial.TabIndex = 13
        Me.btn_Trial.Text = "&TrialLic"
        Me.btn_Trial.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Trial.UseVisualStyleBackColor = True
        '
        'Lbl_Header
        '
        Me.Lbl_Header.AutoSize = True
        Me.Lbl_Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Header.ForeColor = System.Drawing.Color.White
        Me.Lbl_Header.Location = New System.Drawing.Point(3, 4)
        Me.Lbl_Header.Name = "Lbl_Header"
        Me.Lbl_Header.Size = New System.Drawing.Size(118, 19)
        Me.Lbl_Header.TabIndex = 12
        Me.Lbl_Header.Text = "Query Analyzer"
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.btn_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.White
        Me.btn_Exit.Image = My.Resources.Resources.close
        Me.btn_Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Exit.Location = New System.Drawing.Point(706, 1)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(73, 30)
        Me.btn_Exit.TabIndex = 2
        Me.btn_Exit.Text = "E&xit"
        Me.btn_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'frmQueryAnalyzer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.pnl_Header)
        Me.Controls.Add(Me.pnl_Query)
        Me.Controls.Add(Me.dgvResult)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frmQueryAnalyzer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Query Analyzer"
        CType(Me.dgvResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Query.ResumeLayout(False)
        Me.pnl_Query.PerformLayout()
        Me.pnl_Header.ResumeLayout(False)
        Me.pnl_Header.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtQuery As System.Windows.Forms.RichTextBox
    Friend WithEvents dgvResult As System.Windows.Forms.DataGridView
    Friend WithEvents pnl_Query As System.Windows.Forms.Panel
    Friend WithEvents btnExecute As System.Windows.Forms.Button
    Friend WithEvents lblError As System.Windows.Forms.Label
    Friend WithEvents btn_ViewLog As System.Windows.Forms.Button
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents Lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Trial As System.Windows.Forms.Button
    Friend WithEvents btn_Minimize As System.Windows.Forms.Button
End Class
