' Declares the controls and the shared state of a Windows Forms form made of tab pages, custom
' grids, combo boxes, check boxes and radio buttons, together with its disposal logic. The
' WithEvents control fields let handler methods in other parts of the partial class attach through
' Handles clauses. The private DataTable, StringBuilder, string, integer, Boolean and DateTime
' fields hold state that those methods share between events. Two user32 imports and two message
' constants let the form pass a mouse press to Windows as a press on its title bar. Dispose frees
' the components container before the base form releases its own resources.
Imports System.Text
Imports System.Data.DataTableExtensions
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmReportScheduler
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for the form's non-visual components. It stays Nothing unless something creates
    ''' it, so Dispose tests it before freeing it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves every
    ''' Handles-bound handler from the old control to the new one. A handler never sees a control
    ''' that was created but not stored in its field.
    ''' </summary>
    Friend WithEvents dgv_Branch As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tp_Company As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_SearchComp As System.Windows.Forms.Label
    Friend WithEvents btn_ClearComp As System.Windows.Forms.Button
    Friend WithEvents txt_SearchComp As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllComp As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Company As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Pnl_Company As System.Windows.Forms.Panel
    Friend WithEvents Chk_PrintOptionComp As System.Windows.Forms.CheckBox
    Friend WithEvents ddl_CompAlign As System.Windows.Forms.ComboBox
    Friend WithEvents chk_CompNew_Page As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl_CompAlign As System.Windows.Forms.Label
    Friend WithEvents chk_CompAddress As System.Windows.Forms.CheckBox
    Friend WithEvents tp_Main As System.Windows.Forms.TabPage
    Friend WithEvents chk_AllEmp As System.Windows.Forms.CheckBox
    Friend WithEvents txt_DispFields As System.Windows.Forms.TextBox
    Friend WithEvents chk_AllField As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_PrintOption As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents ddl_PunchType As System.Windows.Forms.ComboBox
    Friend WithEvents ddl_MachineNo As CustomComboBox
    Friend WithEvents Lbl_MachineNo As System.Windows.Forms.Label
    Friend WithEvents ddl_PunchFrom As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_PunchFrom As System.Windows.Forms.Label
    Friend WithEvents Lbl_PunchType As System.Windows.Forms.Label
    Friend WithEvents ddl_GroupBy As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_GroupBy As System.Windows.Forms.Label
    Friend WithEvents ddl_FilterBy As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_FilterBy As System.Windows.Forms.Label
    Friend WithEvents TC_Filteration As System.Windows.Forms.TabControl
    Friend WithEvents tabReports As System.Windows.Forms.TabPage
    Friend WithEvents ddl_Leave As CustomComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chk_ExpandAll As System.Windows.Forms.CheckBox
    Friend WithEvents lblReportGroup As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ddlWeekDay As System.Windows.Forms.ComboBox
    Friend WithEvents dgv_Report As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As CustomTextBox.CustomTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtShortName As CustomTextBox.CustomTextBox
    Friend WithEvents lblBranch As System.Windows.Forms.Label
    Friend WithEvents rdNormal As System.Windows.Forms.RadioButton
    Friend WithEvents rdTeam As System.Windows.Forms.RadioButton
    Friend WithEvents tcTeam As TabPage
    Friend WithEvents lblSearchTeam As Label
    Friend WithEvents txtTeamSearch As CustomTextBox.CustomTextBox
    Friend WithEvents btnClearTeam As Button
    Friend WithEvents dgvTeam As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents chkAllTeam As CheckBox

    ''' <summary>
    ''' These tables start as Nothing, like the similarly named set further down. Any method that
    ''' reads their rows or columns must run only after another method has filled them.
    ''' </summary>
    Private Dt_SearchCompany As DataTable
    Private Dt_SearchBranch As DataTable
    Private Dt_SearchDepartment As DataTable
    Private Dt_SearchDesignation As DataTable
    Private Dt_SearchGrade As DataTable
    Private Dt_SearchEmpList As DataTable
    Private Dt_SearchShiftGroup As DataTable
    Private Dt_SearchShiftMst As DataTable

    Private strCallType As String
    Private strHeaderName As String
    Private strSql As String
    Private strDatabaseType As String

    ''' <summary>
    ''' These flags start as False, so code that tests them sees False until some method sets them.
    ''' </summary>
    Private blnLoad As Boolean
    Private blnAllChecked As Boolean
    Private blnCheckAll As Boolean
    Private blnSort As Boolean

    Private Dt_Company As DataTable
    Private Dt_Branch As DataTable
    Private Dt_Department As DataTable
    Private Dt_Designation As DataTable
    Private Dt_Grade As DataTable
    Private Dt_EmpList As DataTable
    Private Dt_ShiftGroup As DataTable
    Private Dt_ShiftMst As DataTable
    Private Dt_CompImage As DataTable
    Private Dt_Device As DataTable
    Private Dt_PrintOption As DataTable
    Private Dt_Leave As DataTable
    Private Dt_Reports As DataTable
    Private Dt_Reports_Clone As DataTable
    Private Dt_ReportGroup As DataTable
    Private Dt_ReportMaster As DataTable
    Private DtSelectedRecord As DataTable
    Private Dt_Team As DataTable

    ''' <summary>
    ''' These counters and positions start at zero. Zero is therefore also what a reader gets before
    ''' any method has stored a real row, column or id.
    ''' </summary>
    Private Caller As Integer
    Private vCurCelId As Integer
    Private intRow As Integer
    Private intRec As Integer
    Private intRowCheck As Integer
    Private intBranchID As Integer
    Private intReportGroupID As Integer

    ''' <summary>
    ''' These builders are Nothing until they are constructed with New. Calling Append or ToString
    ''' on one before that raises a NullReferenceException.
    ''' </summary>
    Private strBuildEmp As StringBuilder
    Private strBranchID As StringBuilder
    Private strDeptID As StringBuilder
    Private strDesigId As StringBuilder
    Private strGradId As StringBuilder
    Private strCompID As StringBuilder
    Private strShiftGrpID As StringBuilder
    Private strShiftID As StringBuilder
    Private strSelectedEmp As StringBuilder
    Private strTeam As StringBuilder

    Private strEmployeeList As String
    Private strFieldNm As String
    Private strSubHeader As String
    Private strFld As String
    Private strDevID As String
    Private strFinalEmployee As String
    Private strFilter As String
    Private strEmpID As String

    Private Parameter1 As String
    Private Parameter2 As String
    Private Parameter3 As String
    Private Parameter4 As String
    Private Parameter5 As String
    Private ParameterCompNm As String
    Private ParameterCompAddress As String

    ''' <summary>
    ''' DateTime is a value type, so these fields start at DateTime.MinValue rather than Nothing. An
    ''' unset range cannot be recognised by a Nothing check.
    ''' </summary>
    Private dt_Startval As DateTime
    Private dt_Endval As DateTime
    Private Min_Date As DateTime
    Private Max_Date As DateTime

    Private strTagType As String
    Private TotalCheckBoxes As Integer
    Private TotalCheckedCheckBoxes As Integer
    ''' <summary>
    ''' The header check box starts as Nothing. The two counters beside it start at zero, so they
    ''' report no boxes and no checked boxes until a method counts them.
    ''' </summary>
    Private HeaderCheckBox As System.Windows.Forms.CheckBox
    Private IsHeaderCheckBoxClicked As Boolean

    ''' <summary>
    ''' Declare without a charset binds the ANSI entry point named by the alias. All four arguments
    ''' are passed as integers or a window handle, which is all that the message sent below needs.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION right after ReleaseCapture makes Windows treat the
    ''' press as a press on the caption. Windows then starts its own window-move loop.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    Private intReportId As Integer
    Private intRecPos As Integer
    Private intColPos As Integer
    Private intHederId As Integer
    Private intCurrRow As Integer
    Private intCurrCol As Integer
    Private intRowPos As Integer
    Private intRowFrom As Integer

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form still disposes its handles and child controls
        ' even if freeing the components container throws.
        Try
            ' The container is freed only on an explicit dispose (disposing True). On a finalizer
            ' path it is skipped, because managed objects may already have been finalized.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Dispose runs last, so the components are freed while the form's handle
            ' still exists.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
