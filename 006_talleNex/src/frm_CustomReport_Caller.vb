' Declares the controls and private state of a Windows Forms window that offers grids with
' select-all check boxes for shift groups, shifts and report rows, combo boxes for report name,
' template, format and branch, header and sub-header text boxes, a from/till date range and a view
' button. A background worker and a timer are declared next to the visual controls. Two user32
' functions are imported for native window messaging. Dispose frees the designer's component
' container before the base form cleans itself up.
Imports System.Collections.Generic
Imports System.Text
Imports System.Math
Imports System.IO
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_CustomReport_Caller
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new instance to a
    ''' field moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents chk_AllShiftGroup As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_ShiftGroup As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents chk_AllShift As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Shift As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Pnl_Company As System.Windows.Forms.Panel
    Friend WithEvents Chk_PrintOptionComp As System.Windows.Forms.CheckBox
    Friend WithEvents btn_ClearShift As System.Windows.Forms.Button
    Friend WithEvents txt_SearchShift As CustomTextBox.CustomTextBox
    Friend WithEvents rdGender As System.Windows.Forms.RadioButton
    Friend WithEvents ddl_Report_Name As CustomComboBox
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents ddl_Template As CustomComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_SubHeader As CustomTextBox.CustomTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_Header As CustomTextBox.CustomTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ddl_ReportFormat As CustomComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ddl_Branch As CustomComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chk_AllTabs As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Report As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents pnl_Date As System.Windows.Forms.Panel
    Friend WithEvents Lbl_FromDate As System.Windows.Forms.Label
    Friend WithEvents dtp_From As CustomDateTimePicker
    Friend WithEvents dtp_Till As CustomDateTimePicker
    Friend WithEvents Lbl_DateTill As System.Windows.Forms.Label
    Friend WithEvents btn_View As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BackgroundWorker_Attendance As System.ComponentModel.BackgroundWorker
    Friend WithEvents btn_Remove As System.Windows.Forms.Button
    Friend WithEvents btn_Backward As System.Windows.Forms.Button
    Friend WithEvents btn_Forward As System.Windows.Forms.Button
    Friend WithEvents lblNoOfEmp As System.Windows.Forms.Label
    Friend WithEvents Timer_VidoHelp As System.Windows.Forms.Timer

    Private strCallType, strHeaderName As String
    Private strSql As String

    Private strDatabaseType As String

    Dim blnLoad As Boolean  'To avoid the SelectedValueChangedEvent
    Private blnAllChecked As Boolean 'Column Checked Or Un Checked all?
    '---> For Custom Report

    Private Caller As Integer
    Private vCurCelId As Integer
    Private intRow, intRec, intRowCheck As Integer
    Private intDevID As Integer 'Selecting the Device
    Private strEmployeeList As String

    Private strFieldNm As String
    Private strSubHeader As String
    Private strFld As String
    Private strEmpID As String

    Private Parameter1 As String
    Private Parameter2 As String
    Private Parameter3 As String
    Private Parameter4 As String
    Private Parameter5 As String
    Private ParameterCompNm As String
    Private ParameterCompAddress As String
    Private dt_Startval As Date
    Private dt_Endval As Date

    Private Min_Date As Date
    Private Max_Date As Date

    ''' <summary>
    ''' Not declared WithEvents, so any handler for this check box has to be attached with
    ''' AddHandler rather than a Handles clause.
    ''' </summary>
    Private HeaderCheckBox As CheckBox
    Private intBranchID As Integer
    Private intColindex As Integer

    Private stm As StreamWriter
    Private blnRefresh As Boolean

    ''' <summary>
    ''' These are the Windows non-client left-button-down message and the caption hit-test code.
    ''' Sent together, they make the system treat a click as a press on the window's title bar,
    ''' which starts its normal window-move loop.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' Shared because it wraps a native function with no instance state. SendMessage blocks until
    ''' the target window's procedure has handled the message.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SendMessage")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Releases the mouse capture held by the calling thread, so a following caption-click message
    ''' can let the system take over the drag.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs the base form's Dispose even if disposing the component container
        ' throws.
        Try
            ' disposing is True only on an explicit Dispose call, not from the finalizer, so
            ' managed components are touched only on that path. The container is also Nothing if
            ' no designer component needed one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
