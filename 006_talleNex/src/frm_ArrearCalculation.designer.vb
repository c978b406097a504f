<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ArrearCalculation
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

    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents btn_Process As System.Windows.Forms.Button
    Friend WithEvents Lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents chk_AllTabs As System.Windows.Forms.CheckBox
    Friend WithEvents TC_Filteration As System.Windows.Forms.TabControl
    Friend WithEvents tp_Company As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_SearchComp As System.Windows.Forms.Label
    Friend WithEvents btn_ClearComp As System.Windows.Forms.Button
    Friend WithEvents txt_SearchComp As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllComp As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Company As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tp_Branch As System.Windows.Forms.TabPage
    Friend WithEvents chk_AllBranch As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl_SearchBranch As System.Windows.Forms.Label
    Friend WithEvents btn_ClearBranch As System.Windows.Forms.Button
    Friend WithEvents txt_SearchBranch As CustomTextBox.CustomTextBox
    Friend WithEvents dgv_Branch As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tp_Department As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_SearchDept As System.Windows.Forms.Label
    Friend WithEvents btn_ClarDept As System.Windows.Forms.Button
    Friend WithEvents txt_SearchDept As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllDept As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Department As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tp_Designation As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_SearchDesig As System.Windows.Forms.Label
    Friend WithEvents btn_ClearDesig As System.Windows.Forms.Button
    Friend WithEvents txt_SearchDesig As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllDesig As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Designation As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tp_Grade As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_SearchGrade As System.Windows.Forms.Label
    Friend WithEvents btn_ClearGrade As System.Windows.Forms.Button
    Friend WithEvents txt_SearchGrade As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllGrade As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Grade As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tp_Shift As System.Windows.Forms.TabPage
    Friend WithEvents btn_ClearShift As System.Windows.Forms.Button
    Friend WithEvents txt_SearchShift As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllShift As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Shift As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents btn_ClearShiftGroup As System.Windows.Forms.Button
    Friend WithEvents txt_SearchShiftGroup As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllShiftGroup As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_ShiftGroup As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tp_EmpGrp As System.Windows.Forms.TabPage
    Friend WithEvents lbl_SearchEmpGrp As System.Windows.Forms.Label
    Friend WithEvents btn_ClearEmpGrp As System.Windows.Forms.Button
    Friend WithEvents txt_SearchEmpGrp As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllEmpGrp As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_EmpGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tp_PayGrp As System.Windows.Forms.TabPage
    Friend WithEvents lbl_SearchPayGrp As System.Windows.Forms.Label
    Friend WithEvents btn_ClearPayGrp As System.Windows.Forms.Button
    Friend WithEvents txt_SearchPayGrp As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllPayGrp As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_PayGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tp_Employee As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents lbl_No_of_Emp As System.Windows.Forms.Label
    Friend WithEvents dgv_EmpList As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents chk_EmpAll As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Arrear As System.Windows.Forms.Label
    Friend WithEvents Lbl_DateTill As System.Windows.Forms.Label
    Friend WithEvents dtp_Paid_Month As System.Windows.Forms.DateTimePicker
    Friend WithEvents ddl_Arrear As CustomComboBox

End Class
