Partial Class frm_ReportCallerGraph
    Inherits System.Windows.Forms.Form

    Friend WithEvents TC_Filteration As System.Windows.Forms.TabControl
    Friend WithEvents tp_Company As System.Windows.Forms.TabPage
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Generate As System.Windows.Forms.Button
    Friend WithEvents Lbl_Header As System.Windows.Forms.Label
    Friend WithEvents tp_Department As System.Windows.Forms.TabPage
    Friend WithEvents tp_Designation As System.Windows.Forms.TabPage
    Friend WithEvents tp_Grade As System.Windows.Forms.TabPage
    Friend WithEvents tp_Shift As System.Windows.Forms.TabPage
    Friend WithEvents tp_Employee As System.Windows.Forms.TabPage
    Friend WithEvents chk_AllDept As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Department As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents dgv_EmpList As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllComp As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Company As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Lbl_SearchComp As System.Windows.Forms.Label
    Friend WithEvents btn_ClearComp As System.Windows.Forms.Button
    Friend WithEvents txt_SearchComp As CustomTextBox.CustomTextBox
    Friend WithEvents chk_CompNew_Page As System.Windows.Forms.CheckBox
    Friend WithEvents chk_CompAddress As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl_CompAlign As System.Windows.Forms.Label
    Friend WithEvents ddl_CompAlign As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_SearchDept As System.Windows.Forms.Label
    Friend WithEvents btn_ClarDept As System.Windows.Forms.Button
    Friend WithEvents txt_SearchDept As CustomTextBox.CustomTextBox
    Friend WithEvents Lbl_SearchDesig As System.Windows.Forms.Label
    Friend WithEvents btn_ClearDesig As System.Windows.Forms.Button
    Friend WithEvents txt_SearchDesig As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllDesig As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Designation As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Lbl_SearchGrade As System.Windows.Forms.Label
    Friend WithEvents btn_ClearGrade As System.Windows.Forms.Button
    Friend WithEvents txt_SearchGrade As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllGrade As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Grade As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents btn_ClearShiftGroup As System.Windows.Forms.Button
    Friend WithEvents txt_SearchShiftGroup As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllShiftGroup As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_ShiftGroup As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents chk_AllShift As System.Windows.Forms.CheckBox
End Class
