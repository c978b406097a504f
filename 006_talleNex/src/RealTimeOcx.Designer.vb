<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RealTimeOcx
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RealTimeOcx))
        Me.AxFPCLOCK = New AxFP_CLOCKLib.AxFP_CLOCK
        CType(Me.AxFPCLOCK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxFPCLOCK
        '
        Me.AxFPCLOCK.Enabled = True
        Me.AxFPCLOCK.Location = New System.Drawing.Point(12, 12)
        Me.AxFPCLOCK.Name = "AxFPCLOCK"
        Me.AxFPCLOCK.OcxState = CType(resources.GetObject("AxFPCLOCK.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxFPCLOCK.Size = New System.Drawing.Size(100, 87)
        Me.AxFPCLOCK.TabIndex = 0
        '
        'RealTimeOcx
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(186, 163)
        Me.Controls.Add(Me.AxFPCLOCK)
        Me.Name = "RealTimeOcx"
        Me.Text = "RealTimeOcx"
        CType(Me.AxFPCLOCK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AxFPCLOCK As AxFP_CLOCKLib.AxFP_CLOCK
End Class
