Partial Class UserControlMain
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents pnlFilter As System.Windows.Forms.Panel
    Friend WithEvents lblFrmHeader As System.Windows.Forms.Label
    Friend WithEvents DgvMain As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents btn_View As System.Windows.Forms.Button
    Friend WithEvents btn_Delete As System.Windows.Forms.Button
    Friend WithEvents btn_Modify As System.Windows.Forms.Button
    Friend WithEvents btn_New As System.Windows.Forms.Button
    Friend WithEvents CMS_Master As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NewAltNToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModifyAltMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteAltDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewAltVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents ddl_Location As talleNex.CustomComboBox
    Friend WithEvents ddl_Department As talleNex.CustomComboBox
    Friend WithEvents lbl_Department As System.Windows.Forms.Label
    Friend WithEvents lbl_Location As System.Windows.Forms.Label
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    Friend WithEvents lbl_Company As System.Windows.Forms.Label
    Friend WithEvents ddl_Company As talleNex.CustomComboBox
    Friend WithEvents lbl_Group As System.Windows.Forms.Label
    Friend WithEvents ddl_EmpGroup As talleNex.CustomComboBox
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_proPer As System.Windows.Forms.Label
    Friend WithEvents pro_Export As System.Windows.Forms.ProgressBar
    Friend WithEvents btn_Export As System.Windows.Forms.Button
    Friend WithEvents BackgroundWorker_Attendance As System.ComponentModel.BackgroundWorker
    Friend WithEvents btn_Status As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalRecord As System.Windows.Forms.Label
    Friend WithEvents ddl_Show As talleNex.CustomComboBox
    Friend WithEvents Lbl_Show As System.Windows.Forms.Label
    Friend WithEvents chk_AllDev As System.Windows.Forms.CheckBox
    Friend WithEvents ddl_EmpStatus As talleNex.CustomComboBox
    Friend WithEvents lbl_EmpStatus As System.Windows.Forms.Label
    Friend WithEvents pnl_Export As System.Windows.Forms.Panel
    Friend WithEvents pnlDev As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblDisConIcon As System.Windows.Forms.Label
    Friend WithEvents LblOflineIcon As System.Windows.Forms.Label
    Friend WithEvents LblConIcon As System.Windows.Forms.Label
    Friend WithEvents ddl_LeaveGroup As talleNex.CustomComboBox
    Friend WithEvents lbl_LeaveGroup As System.Windows.Forms.Label
    Friend WithEvents btn_LeaveProcess As System.Windows.Forms.Button
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Public Event MyClosing As UserControlMain.MyClosingEventHandler
End Class
