Partial Class frm_EsicReportCaller
    Inherits System.Windows.Forms.Form

    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Generate As System.Windows.Forms.Button
    Friend WithEvents Lbl_Header As System.Windows.Forms.Label

    Friend WithEvents ddl_Branch As CustomComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tp_Employee As System.Windows.Forms.TabPage
    Friend WithEvents lblNoOfEmp As System.Windows.Forms.Label
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents dgv_EmpList As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tp_PayGrp As System.Windows.Forms.TabPage
    Friend WithEvents lbl_SearchPayGrp As System.Windows.Forms.Label
    Friend WithEvents btn_ClearPayGrp As System.Windows.Forms.Button
    Friend WithEvents txt_SearchPayGrp As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllPayGrp As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_PayGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tp_EmpGrp As System.Windows.Forms.TabPage
    Friend WithEvents lbl_SearchEmpGrp As System.Windows.Forms.Label
    Friend WithEvents btn_ClearEmpGrp As System.Windows.Forms.Button
    Friend WithEvents txt_SearchEmpGrp As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllEmpGrp As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_EmpGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tp_Grade As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_SearchGrade As System.Windows.Forms.Label
    Friend WithEvents btn_ClearGrade As System.Windows.Forms.Button
    Friend WithEvents txt_SearchGrade As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllGrade As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Grade As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tp_Designation As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_SearchDesig As System.Windows.Forms.Label
    Friend WithEvents btn_ClearDesig As System.Windows.Forms.Button
    Friend WithEvents txt_SearchDesig As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllDesig As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Designation As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tp_Department As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_SearchDept As System.Windows.Forms.Label
    Friend WithEvents btn_ClarDept As System.Windows.Forms.Button
    Friend WithEvents txt_SearchDept As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllDept As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Department As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tp_Company As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_SearchComp As System.Windows.Forms.Label
    Friend WithEvents btn_ClearComp As System.Windows.Forms.Button
    Friend WithEvents txt_SearchComp As CustomTextBox.CustomTextBox
End Class
