' Declares the controls, Win32 imports and form-wide state for a salary increment form, as the
' designer half of a partial form class. The employee group, pay group and employee tabs each get
' a search label, clear button, search box and grid, and the group tabs also get an All check box.
' Month pickers, an increment type combo box, an allowance and deduction heads grid and a process
' button sit alongside them. WithEvents lets Handles clauses in the class attach to these
' controls, and the DataTables, flags and date fields below are shared state for that code.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_SalaryIncrement
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal, because in a finalizer call
        ' (disposing False) managed objects may already be gone; components stays Nothing when the
        ' designer created no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs in both cases, so the window handle and child controls are freed even
        ' when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents dgv_EmpWiseAlw As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents dgv_EmpList As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents dtp_Paid_Month As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_Appl_Month As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_DateTill As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ddl_IncrementType As CustomComboBox
    Friend WithEvents Lbl_FromDate As System.Windows.Forms.Label
    Friend WithEvents dgv_Alw_Ded_Heads As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents chk_AllEmp As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_No_of_Emp As System.Windows.Forms.Label
    Friend WithEvents btn_Process As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel

#Region " Variable Declaration "

    ''' <summary>
    ''' Calling ReleaseCapture and then sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat
    ''' a mouse press as one on the title bar, so the window can be dragged from any control.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    ''' <summary>
    ''' Win32 message for a left button press in the non-client area; HT_CAPTION is the hit-test
    ''' code telling Windows that the press landed on the caption.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    Dim blnLoas As Boolean
    Dim strDbType As String
    'Filter variable
    Dim strFrmTag, Filter, strFieldNm As String

    Dim blnLoad, blnSort, blnIncrement, blnSizeChange As Boolean

    'DataTable Declaration
    Dim Dt_AlwHead, Dt_company, dt_Branch, Dt_employee, Dt_ShiftMst, dt_department, Dt_Designation, Dt_EmpGroup, Dt_ShiftGroup, Dt_Grade As DataTable
    Dim Dt_EmpList, Dt_AllAlwDed, Dt_Alw_Detail_Emp As DataTable
    'StringBuilder declaration


    Dim intRow, intrec, intRowCheck, intEmpID As Integer
    ''' <summary>
    ''' Until they are assigned, these fields hold Date.MinValue, so code that reads them first sees
    ''' that default rather than Nothing.
    ''' </summary>
    Dim Min_date, Max_date, dt_Startval, dt_Endval As Date
    Dim strEmpId As String

    Dim TxtBox As System.Windows.Forms.TextBox


#End Region


End Class
