' This partial class holds the designer-declared controls and private working state of a form. The
' controls are radio buttons, a check box, labels, a panel of combo boxes, date pickers and text
' boxes, a folder-browser dialog and a path text box. Dispose frees the designer component
' container before the base form is disposed. The class also declares the Win32 constants and
' user32 imports that together let a window be dragged by any point in its client area.
Imports Oracle.DataAccess.Client
Imports System.Text
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel
Imports CrystalDecisions.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Management
Imports Microsoft.VisualBasic.PowerPacks

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ReportCallerPf
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call and False when the finalizer runs, so
        ' managed components are released only in the first case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so the form's window handle and child controls are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers in other parts of this partial class attach to these controls
    ''' with Handles clauses.
    ''' </summary>
    Friend WithEvents rbtnform11 As System.Windows.Forms.RadioButton
    Friend WithEvents chk_AllTabs As System.Windows.Forms.CheckBox
    Friend WithEvents LblFeb As System.Windows.Forms.Label
    Friend WithEvents LblMarch As System.Windows.Forms.Label
    Friend WithEvents rbtnElgilReg As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnfrm9 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl_PfChallan As System.Windows.Forms.Panel
    Friend WithEvents ddl_bankdrawn As CustomComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ddl_PaymentType As CustomComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtp_ChequeDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtp_PaymentDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_ChequeNo As CustomTextBox.CustomTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txt_DepositorName As CustomTextBox.CustomTextBox
    Friend WithEvents ddl_Bank As CustomComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents rbtnPfChallan As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_EmpDataUpload As System.Windows.Forms.RadioButton
    Friend WithEvents btn_Browse As System.Windows.Forms.Button
    Friend WithEvents txt_BrowsePath As CustomTextBox.CustomTextBox
    ''' <summary>
    ''' After ShowDialog returns OK, the dialog's SelectedPath holds the folder the user picked.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents rbtn_EmpKycUpload As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_Form10Upload As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_Form10LeftUpload As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_Annex2Upload As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_Form5Upload As System.Windows.Forms.RadioButton
    Friend WithEvents rbtndeptwisechallan As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnBranchWisechallan As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnform3A As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnDeptWise As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnBranchWise As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label

    ''' <summary>
    ''' In a VB multi-name declaration the trailing As String applies to every name listed, so all
    ''' seven are strings that start as Nothing.
    ''' </summary>
    Private strCallType, strHeaderName, strSql, strDbType, strCall, Filter, strFieldNm As String
    Private blnAllChecked As Boolean
    Private blnCheckAll, blnSort, blnDtp_To, blnSizeChange As Boolean
    ''' <summary>
    ''' These DataTables stay Nothing until assigned, so reading them earlier raises a
    ''' NullReferenceException.
    ''' </summary>
    Dim Dt_company, dt_Branch, Dt_employee, Dt_ShiftMst, dt_department, Dt_Designation, Dt_EmpGroup, Dt_ShiftGroup, Dt_Grade, Dt_Device, Dt_EmpList As DataTable
    Dim Caller As Integer
    Dim HeaderCheckBox As CheckBox
    Dim TotalCheckedCheckBoxes As Integer
    Dim TotalCheckBoxes As Integer
    Dim intBranchID As Integer
    Dim intRow As Integer
    Dim intrec As Integer
    Dim intRowCheck As Integer
    Dim intEmpID As Integer
    ''' <summary>
    ''' Unassigned Date fields hold Date.MinValue, not Nothing.
    ''' </summary>
    Dim Min_date As Date
    Dim Max_date As Date
    Dim dt_Startval As Date
    Dim dt_Endval As Date
    Dim strEmpID As String
    Dim Parameter1 As String
    Dim Parameter2 As String
    Dim Parameter3 As String
    Dim Parameter4 As String
    Dim Parameter5 As String
    Dim ParameterCompNm As String
    Dim ParameterCompAddress As String
    Dim strFilterBy As String
    Dim strSubHeader As String

    ''' <summary>
    ''' Posting WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat a click as if it landed on the
    ''' title bar, which starts a window drag.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' The SendMessageA alias binds to the ANSI entry point, and wParam and lParam are marshalled
    ''' as 32-bit integers.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" _
    (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, _
    ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' The mouse capture must be released before the drag message is sent, or the control keeps the
    ''' mouse and the window does not move.
    ''' </summary>
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias _
    "ReleaseCapture" () As Boolean
End Class
