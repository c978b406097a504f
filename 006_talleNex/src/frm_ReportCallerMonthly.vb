' Declares the fields, Win32 imports and disposal logic for a borderless monthly report form with
' employee and pay group selection grids. ReleaseCapture and SendMessage let a mouse press on the
' form move the window. Once the mouse capture is released, sending WM_NCLBUTTONDOWN with
' HT_CAPTION makes Windows start a window move from the current pointer position. Dispose frees
' the designer's component container, then the base form.
#Region "Imports"
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Management
Imports System.Math
Imports System.Text
Imports System.Runtime.InteropServices
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ReportCallerMonthly
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This uses the ANSI alias of SendMessage, and wParam and lParam are typed as Integer. That
    ''' suits small numeric arguments such as a hit-test code, but not pointers on 64-bit processes.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean

    ''' <summary>
    ''' Windows handles this message as a left button press outside the client area, so together
    ''' with HT_CAPTION it moves the window as if its title bar were dragged.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form still releases its window handle even if disposing the
        ' component container throws.
        Try
            ' Components are disposed only on an explicit Dispose call, not during finalization,
            ' when managed objects may already have been collected.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Employee groups and pay groups each get a selection grid and an all check box, and only pay
    ''' groups also get a search box, label and clear button.
    ''' </summary>
    Friend WithEvents Chk_AllEmpGrp As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_EmpGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents lbl_SearchPayGrp As System.Windows.Forms.Label
    Friend WithEvents btn_ClearPayGrp As System.Windows.Forms.Button
    Friend WithEvents txt_SearchPayGrp As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllPayGrp As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_PayGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents rbtnAttendancePenalty As System.Windows.Forms.RadioButton


#Region "Variables"

    Private strCallType As String                  ' To Get Caller Form Type
    Private strHeaderName As String
    Private strSql As String
    Private blnLoad As Boolean
    Private blnAllChecked As Boolean               ' To Change Check All Checkbox Status While unChecking GridCheckBox
    Private blnCheckAll As Boolean                 ' To Check All Checkboxes at a time in GridView
    Private blnSort As Boolean
    Private blnDtp_To As Boolean                   ' To Check whether dtp_Till.Value is Changed or not
    'Variables used for DataTable
    Private Caller As Integer
    Private vCurCelId As Integer                   ' To Get Grid'sCurrent CellLocation
    Private intRow As Integer                      ' Used For Datagridview -rowindex
    Private intRec As Integer                      ' Used for Datagrid-Totalrowcount
    Private intRowCheck As Integer
    Private intBranchID As Integer
    Private strEmployeeList As String
    Private strFieldNm As String
    Private strSubHeader As String
    Private strFld As String
    Private strDevID As String
    Private strEmpID As String
    Private Parameter1 As String
    Private Parameter2 As String
    Private Parameter3 As String
    Private Parameter4 As String
    Private Parameter5 As String
    Private ParameterCompNm As String
    Private ParameterCompAddress As String
    Private dt_Startval As DateTime
    Private dt_Endval As DateTime
    Private Min_Date As DateTime
    Private Max_Date As DateTime
    Private HeaderCheckBox As CheckBox
    Private strDbType As String
    Private Dt_EmpGrp As DataTable
    Private Dt_SearchEmpGrp As DataTable
    Private Dt_PayGrp As DataTable
    Private Dt_SearchPayGrp As DataTable
#End Region

End Class
