' Declares part of a Windows Forms form. That part covers its disposal logic, its filter controls
' and its form-level state. The filter controls are grids, search boxes, clear buttons and "all"
' check boxes for shift groups, employee groups, pay groups and employees, plus report-type radio
' buttons, a date picker and a combo box. Dispose releases the designer component container before
' the base form cleans up its own resources. The class also declares the user32 functions and
' message constants that together turn a mouse press into a title-bar drag of the window.
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.ServiceProcess
Imports System.Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ReportCallerPT
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on explicit disposal (disposing True), because during
        ' finalization the managed components may already be gone. The Nothing check covers a form
        ' whose components field was never assigned.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths so the base form always releases its window handle and other
        ' resources, whether or not the container existed.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
    Friend WithEvents chk_AllEmp As System.Windows.Forms.CheckBox
    Friend WithEvents lblNoOfEmp As System.Windows.Forms.Label
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents dgv_EmpList As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents dtp_From As CustomDateTimePicker
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rbtnEmpwise As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnPTChallan As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnEmpMonthly As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnDeptwise As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnbranchwise As System.Windows.Forms.RadioButton
    Friend WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents lbl_pt As System.Windows.Forms.Label
    Friend WithEvents ddl_pt_type As CustomComboBox

#Region "Copy Paste - Shift down"


    ''' <summary>
    ''' Fields declared with Dim at class level are Private to the form. Strings start as Nothing
    ''' and Booleans as False until some method assigns them.
    ''' </summary>
    Dim strCallType, strHeaderName, strSql As String
    Dim strDbType As String       'Store Database type
    Dim strCall As String
    Dim Filter As String
    Dim strFieldNm As String
    Dim strPtState As String
    Dim blnAllChecked As Boolean
    Dim blnCheckAll As Boolean
    Dim blnSort As Boolean
    Dim blnDtp_To As Boolean
    Dim blnSizeChange As Boolean

#End Region

#Region "Declaration"

    ''' <summary>
    ''' These DataTable references are Nothing until filled, so any code reading them must first
    ''' make sure they have been loaded.
    ''' </summary>
    Dim Dt_company As DataTable
    Dim dt_Branch As DataTable
    Dim Dt_employee As DataTable
    Dim Dt_ShiftMst As DataTable
    Dim dt_department As DataTable
    Dim Dt_Designation As DataTable
    Dim Dt_EmpGroup As DataTable
    Dim Dt_ShiftGroup As DataTable
    Dim Dt_Grade As DataTable
    Dim Dt_Device As DataTable
    Dim Dt_EmpList As DataTable
    Dim Caller As Integer
    Dim HeaderCheckBox As CheckBox
#End Region
#Region "Pannel Dragging Code"

    ''' <summary>
    ''' ReleaseCapture frees the mouse capture a control takes on button-down. Without it, the later
    ''' WM_NCLBUTTONDOWN would not start a window move.
    ''' </summary>
    Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    ''' <summary>
    ''' Binds to the ANSI SendMessageA entry point, with wParam and lParam passed as 32-bit
    ''' Integers. Sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat the press as one on
    ''' the caption and begin a normal drag.
    ''' </summary>
    Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' &amp;HA1 is the standard Win32 value of WM_NCLBUTTONDOWN, the non-client left-button-down
    ''' message.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    ''' <summary>
    ''' &amp;H2 is the standard Win32 HT_CAPTION hit-test code, passed as wParam so the press counts
    ''' as a title-bar press.
    ''' </summary>
    Public Const HT_CAPTION As Integer = &H2
#End Region

#Region "Employee"


    Dim TotalCheckedCheckBoxes As Integer
    Dim TotalCheckBoxes As Integer
    Dim intBranchID As Integer
    Dim intRow As Integer
    Dim intrec As Integer
    Dim intRowCheck As Integer
    Dim intEmpID As Integer
    ''' <summary>
    ''' Date in Visual Basic is an alias for System.DateTime, so these four fields share one type
    ''' and hold DateTime.MinValue until assigned.
    ''' </summary>
    Dim Min_date As DateTime
    Dim Max_date As DateTime
    Dim dt_Startval As Date
    Dim dt_Endval As Date
    Dim strEmpID As String
    ''' <summary>
    ''' These parameter strings default to Nothing, not an empty string, so readers must handle
    ''' Nothing when no value has been set.
    ''' </summary>
    Dim Parameter1 As String
    Dim Parameter2 As String
    Dim Parameter3 As String
    Dim Parameter4 As String
    Dim Parameter5 As String
    Dim ParameterCompNm As String
    Dim ParameterCompAddress As String

    Dim strFilterBy As String
    Dim strSubHeader As String

#End Region

#Region "Data Declaration"

#End Region

End Class
