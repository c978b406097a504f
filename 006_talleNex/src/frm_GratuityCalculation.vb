' Imports System.Text and declares the designer-side part of a Windows Forms form. The form has
' tab pages for employee groups, pay groups and employees, each with a searchable grid, a search
' box, a clear button and a select-all checkbox, plus a gratuity combo box and a month picker.
' Private fields hold load, sort and resize flags, cached DataTables, selected ids and date bounds
' for the rest of the class. Dispose releases the designer component container before the base
' form, and two Win32 imports with their constants support dragging the window.
Imports System.Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_GratuityCalculation
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, not from the finalizer, so managed
        ' components are released only then; the Nothing check covers a form whose designer never
        ' created the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases so the window handle and child controls are still
        ' released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to the events of these controls.
    ''' </summary>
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
    Friend WithEvents ddl_Gratuity As CustomComboBox
    Friend WithEvents Lbl_DateTill As System.Windows.Forms.Label
    Friend WithEvents dtp_Paid_Month As System.Windows.Forms.DateTimePicker

#Region " Variable declaration part "

    Private strDbType As String
    Private strFrmTag As String
    Private Filter As String
    Private strFieldNm As String


    Private blnLoad As Boolean
    Private blnSort As Boolean
    Private blnIncrement As Boolean
    Private blnSizeChange As Boolean
    Private blnNew As Boolean

    ''' <summary>
    ''' These tables are Nothing until assigned, so any access before loading raises
    ''' NullReferenceException.
    ''' </summary>
    Private Dt_AlwHead As DataTable
    Private Dt_company As DataTable
    Private dt_Branch As DataTable
    Private Dt_employee As DataTable
    Private Dt_ShiftMst As DataTable
    Private dt_department As DataTable
    Private Dt_Designation As DataTable
    Private Dt_EmpGroup As DataTable
    Private Dt_ShiftGroup As DataTable
    Private Dt_Grade As DataTable
    Private Dt_EmpList As DataTable
    Private Dt_AllAlwDed As DataTable
    Private Dt_Alw_Detail_Emp As DataTable
    Private Dt_GratuityMaster As DataTable
    Private Dt_SearchEmpData As DataTable


    Private intRow As Integer
    Private intrec As Integer
    Private intRowCheck As Integer
    Private intEmpID As Integer
    Private intGratuity_ID As Integer

    ''' <summary>
    ''' Date fields default to Date.MinValue (1 January 0001) until set, so any real date compares
    ''' as later than an unassigned bound.
    ''' </summary>
    Private Eligible_Year As Integer
    Private Min_date As Date
    Private Max_date As Date
    Private dt_Startval As Date
    Private dt_Endval As Date


    Private strEmpId As String
    Private TxtBox As TextBox


    ''' <summary>
    ''' The Alias binds to the ANSI entry point, and wParam and lParam are declared as 32-bit
    ''' Integers.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean


    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION in wParam, right after ReleaseCapture, makes
    ''' Windows treat the mouse press as a press on the title bar and run its own move loop, so the
    ''' form follows the cursor.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

#End Region


End Class
