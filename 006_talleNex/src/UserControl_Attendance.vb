' Declares the designer-held half of a user control: its child controls, its disposal and the
' class-level fields that the rest of the class shares. The controls are a grid, a search box,
' dropdown filters, date pickers, labels and action buttons, all declared WithEvents. The fields
' hold text, ids, flags and dates, and each starts at its type's default until other code sets it.
Imports BL = BCLWorkforce.clsBusinessLayer
Imports DB = BCLWorkforce.clsDataBase
Imports Microsoft.Office.Interop

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class UserControl_Attendance
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes base disposal run even when disposing the component container throws.
        Try
            ' components stays Nothing when no designer component needed a container, and managed
            ' parts are released only when disposing is True.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base disposal also releases the window handle and child controls, so it must run on
            ' both paths.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and Friend exposes them to the whole
    ''' assembly.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_View As System.Windows.Forms.Button
    Friend WithEvents btn_Modify As System.Windows.Forms.Button
    Friend WithEvents lblFrmHeader As System.Windows.Forms.Label
    Friend WithEvents dgvMain As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    Friend WithEvents lbl_Company As System.Windows.Forms.Label
    Friend WithEvents ddl_Company As CustomComboBox
    Friend WithEvents lbl_Master_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Maste_1 As System.Windows.Forms.Label
    Friend WithEvents ddl_Department As CustomComboBox
    Friend WithEvents ddl_Branch As CustomComboBox
    Friend WithEvents ddl_Master_1 As CustomComboBox
    Friend WithEvents lbl_FilterPunch As System.Windows.Forms.Label
    Friend WithEvents dtp_From As CustomDateTimePicker
    Friend WithEvents lbl_From As System.Windows.Forms.Label
    Friend WithEvents dtp_To As CustomDateTimePicker
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ddl_EmpGroup As CustomComboBox
    Friend WithEvents btn_CalculateAtt As System.Windows.Forms.Button
    Friend WithEvents btn_MonthPre As System.Windows.Forms.Button
    Friend WithEvents btn_MonthNext As System.Windows.Forms.Button
    Friend WithEvents lbl_TotalRecord As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btn_Delete As System.Windows.Forms.Button
    Friend WithEvents lbl_Month As System.Windows.Forms.Label
    Friend WithEvents dtp_Month As CustomDateTimePicker
    Friend WithEvents ddl_punchType As CustomComboBox

    ''' <summary>
    ''' Class-level Dim makes these fields Private, so they are visible to every member of this
    ''' class.
    ''' </summary>
    Dim objMasterDataSet As DataSet
    Dim strFrmHdr As String, strFrmTag As String, strHeaderNm As String, _
        strFormName As String, strLabelName As String, strTagType As String, _
        strEmpName As String, strCardNo As String, strEmpCode As String, _
        strSql As String, strPermissionTag As String
    ''' <summary>
    ''' In VB.NET one As clause types every name before it, so blnLoad and blnSort are both Boolean
    ''' and start False.
    ''' </summary>
    Dim blnLoad, blnSort As Boolean
    Dim intEmployee_Id, intMaster_Filter1_Id, intMaster_Filter2_Id, vCurCelId, intCompany_Id, intReportType, intEmp_category_Id, intEmp_Company_Id, intHolidayId As Integer
    Dim strFieldNm, strSelectedEmployee As String
    ''' <summary>
    ''' Date fields default to Date.MinValue until assigned.
    ''' </summary>
    Dim date_Applicable As Date
    Dim dt_Startval, dt_Endval As Date
    ''' <summary>
    ''' No instance is created here, so this stays Nothing until assigned.
    ''' </summary>
    Dim strEmpId As System.Text.StringBuilder
    Dim dt_From, dt_To As Date
    Dim strFrom, strTo, strEmp_Id As String
    ''' <summary>
    ''' Declared without WithEvents, so Handles cannot bind to it and events need AddHandler.
    ''' </summary>
    Dim HeaderCheckBox As CheckBox
    Dim strDbtype As String
    Dim blnSalExist, blnAttExist As Boolean
End Class
