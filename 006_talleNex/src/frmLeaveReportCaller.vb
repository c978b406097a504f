' Declares a partial Windows Forms class that holds filter controls for a leave report: for
' shifts, shift groups, employees, employee groups and pay groups there is a search box, a grid
' and a clear button, and every list except the employee-group and pay-group lists also has an
' all-select check box. Branch selection and an employee count label sit beside them. The
' remaining fields are plain state, such as loading, sorting and check-all flags, date bounds,
' report parameters and SQL text. Win32 declarations let the borderless form be dragged, and
' Dispose releases the component container before the base form.
Imports System.Data.SqlClient
Imports System.Data.DataView
Imports BasicFRClass
Imports clsDTOGeneral


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLeaveReportCaller
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents on these controls lets handler methods attach to them through Handles clauses
    ''' rather than AddHandler.
    ''' </summary>
    Friend WithEvents btn_ClearShift As System.Windows.Forms.Button
    Friend WithEvents txt_SearchShift As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllShift As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Shift As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents txt_SearchShiftGroup As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllShiftGroup As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_ShiftGroup As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents btn_ClearShiftGroup As System.Windows.Forms.Button
    Friend WithEvents tp_Employee As System.Windows.Forms.TabPage
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents dgv_EmpList As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents ddl_Branch As CustomComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Line_Rect1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents lblNoOfEmp As System.Windows.Forms.Label
    Friend WithEvents tp_EmpGrp As System.Windows.Forms.TabPage
    Friend WithEvents tp_PayGrp As System.Windows.Forms.TabPage
    Friend WithEvents dgv_EmpGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents dgv_PayGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents lbl_SearchEmpGrp As System.Windows.Forms.Label
    Friend WithEvents btn_ClearEmpGrp As System.Windows.Forms.Button
    Friend WithEvents txt_SearchEmpGrp As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_SearchPayGrp As System.Windows.Forms.Label
    Friend WithEvents txt_SearchPayGrp As CustomTextBox.CustomTextBox
    Friend WithEvents btn_ClearPayGrp As System.Windows.Forms.Button
    ''' <summary>
    ''' This master box sits beside the per-list boxes chk_AllEmp, chk_AllEmpGrp, chk_AllPayGrp,
    ''' chk_AllShift and chk_AllShiftGroup.
    ''' </summary>
    Friend WithEvents chk_AllTabs As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AllEmp As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AllEmpGrp As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AllPayGrp As System.Windows.Forms.CheckBox
    Friend WithEvents rbtn_leaveBackupEmp As System.Windows.Forms.RadioButton

    Private strCallType As String
    Private strHeaderName As String

    Private strSql As String
    ''' <summary>
    ''' Declared As String despite the prefix, so anything stored here is text, not a Boolean.
    ''' </summary>
    Private blnDtp_To As String

    Private blnLoad As Boolean
    Private blnAllChecked As Boolean
    Private blnCheckAll As Boolean
    Private blnSort As Boolean

    ''' <summary>
    ''' A class-level Dim in a class makes these fields Private, the same as the Private
    ''' declarations above.
    ''' </summary>
    Dim Caller As Integer
    Dim vCurCelId As Integer
    Dim intRow As Integer
    Dim intRec As Integer
    Dim intRowCheck As Integer
    Dim intBranchID As Integer

    Dim strEmployeeList As String

    Dim strFieldNm As String
    Dim strSubHeader As String
    Dim strFld As String
    Dim strDevID As String
    Dim strEmpID As String
    Dim Parameter1 As String
    Dim Parameter2 As String
    Dim Parameter3 As String
    Dim Parameter4 As String
    Dim Parameter5 As String
    Dim ParameterCompNm As String
    Dim ParameterCompAddress As String
    Dim strFilterBy As String
    Dim dt_Startval As Date
    Dim dt_Endval As Date

    Dim Min_Date As Date
    Dim Max_Date As Date

    ''' <summary>
    ''' Without WithEvents, any handler for this check box must be attached with AddHandler.
    ''' </summary>
    Private HeaderCheckBox As CheckBox

    Dim strDbType As String

#Region " MOVE FORM USING PANEL CONTROL (MOUSEDOWN,MOUSEMOVE,MOUSEUP EVENT) "

    ''' <summary>
    ''' With no Ansi or Unicode keyword, Declare binds the ANSI entry point by its exact name, so the
    ''' alias names SendMessageA, the one that user32.dll exports.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' ReleaseCapture drops the mouse capture the control took on its own mouse-down, so the
    ''' following message reaches the window manager as a fresh non-client click.
    ''' </summary>
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean

    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION, as SendMessage(Handle, &amp;HA1, &amp;H2, 0),
    ''' makes Windows treat the press as a click on the title bar, so the system moves the window
    ''' while the mouse drags.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2


#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the components throws.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects must not be touched; components may also still be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
