' The partial form class declares the controls and module-level state for a report screen that
' offers graph options, and it frees the designer's component container when the form is disposed.
' It also imports two user32 functions and two message constants, which together can make a mouse
' press act like a press on the window's title bar.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data
Imports System.Text
Imports System.Management
Imports BasicFrmSetting
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ReportCallerGraph
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is still disposed if disposing the components
        ' throws.
        Try
            ' When disposing is False, the call comes from the finalizer, and managed objects must
            ' not be touched then. The container can also be Nothing if the form holds no
            ' components that need it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form releases the window handle and the child controls, so this call has to
            ' run on every path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers for these controls be attached through Handles clauses.
    ''' </summary>
    Friend WithEvents dgv_Shift As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Pnl_Company As System.Windows.Forms.Panel
    Friend WithEvents Chk_PrintOptionComp As CheckBox
    Friend WithEvents btn_ClearShift As System.Windows.Forms.Button
    Friend WithEvents txt_SearchShift As CustomTextBox.CustomTextBox
    Friend WithEvents ddl_Branch As CustomComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents tp_Main As TabPage
    Friend WithEvents chk_AllEmp As CheckBox
    Friend WithEvents ddl_GroupBy As ComboBox
    Friend WithEvents Lbl_GroupBy As Label
    Friend WithEvents ddl_FilterBy As ComboBox
    Friend WithEvents Lbl_FilterBy As Label
    Friend WithEvents dtp_From As CustomDateTimePicker
    Friend WithEvents Lbl_DateTill As Label
    Friend WithEvents dtp_Till As CustomDateTimePicker
    Friend WithEvents Lbl_FromDate As Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Rectangle_2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Line_Rect2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents chkLineChart As CheckBox
    Friend WithEvents chkBarChart As CheckBox
    Friend WithEvents chkPieChart As CheckBox
    Friend WithEvents Lbl_Rect2 As Label
    Friend WithEvents Rectangle_1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Line_Rect1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Lbl_Rect1 As Label
    Friend WithEvents rdbweeklypresencestatus As RadioButton
    Friend WithEvents rdbdailtperformance As RadioButton
    Friend WithEvents rdbdeptwiseemp As RadioButton
    Friend WithEvents rdbdailytimeloss As RadioButton
    Friend WithEvents rdbMonthlyLeaveStatus As RadioButton
    Friend WithEvents rdbmonthlyperformance As RadioButton
    Friend WithEvents rdbmonthlytimeloss As RadioButton
    Friend WithEvents lblNoOfEmp As Label
    Friend WithEvents tp_EmpGrp As TabPage
    Friend WithEvents tp_PayGrp As TabPage
    Friend WithEvents dgv_EmpGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents dgv_PayGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents lbl_SearchPayGrp As Label
    Friend WithEvents txt_SearchPayGrp As CustomTextBox.CustomTextBox
    Friend WithEvents btn_ClearPayGrp As Button
    Friend WithEvents lbl_SearchEmpGrp As Label
    Friend WithEvents btn_ClearEmpGrp As Button
    Friend WithEvents txt_SearchEmpGrp As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllEmpGrp As CheckBox
    Friend WithEvents chk_AllPayGrp As CheckBox
    Friend WithEvents chk_AllTabs As CheckBox

    ''' <summary>
    ''' These String fields start as Nothing. VB's &amp; operator treats Nothing as an empty string,
    ''' but calling a method on one of them before it is assigned throws.
    ''' </summary>
    Dim strCallType As String
    Dim strHeaderName As String
    Dim strSql As String

    ''' <summary>
    ''' Each name in this one Dim is a Boolean, and each starts as False.
    ''' </summary>
    Dim blnLoad, blnAllChecked, blnCheckAll, blnSort, blnDtp_To As Boolean

    Dim Caller As Integer

    Dim vCurCelId As Integer
    ''' <summary>
    ''' These Integer fields all start at 0.
    ''' </summary>
    Dim intRow, intRec, intRowCheck As Integer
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

    ''' <summary>
    ''' DateTime fields hold DateTime.MinValue until they are assigned.
    ''' </summary>
    Dim dt_Startval As DateTime
    Dim dt_Endval As DateTime

    Dim Min_Date As DateTime
    Dim Max_Date As DateTime

    Dim HeaderCheckBox As CheckBox

    Dim strDbType As String

    ''' <summary>
    ''' In the Win32 API, &amp;HA1 is the non-client left-button-down message and 2 is the hit-test
    ''' code for the caption. Sending this pair makes Windows treat a mouse press as a press on the
    ''' title bar, so the window can be dragged.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    ''' <summary>
    ''' The Alias selects the ANSI entry point of SendMessage. Declare loads user32 the first time
    ''' the function is called.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' This releases the mouse capture that a control takes on button-down. Windows needs the
    ''' capture released before it can run its own caption drag loop.
    ''' </summary>
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean

End Class
