' Declares the designer half of a WinForms report form: its Dispose override, its controls and its
' class-level state. The controls include three CustomGridView grids with search boxes and clear
' buttons, From and Till date pickers, radio buttons for memo types, and combo boxes for
' filtering, grouping and branch. The fields below the controls hold SQL text, report parameters,
' date bounds and flags. The Win32 declarations at the end let code start a window move from the
' mouse.
Imports System.Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ReportCallerMemo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs if disposing the component container
        ' throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed objects must
            ' not be touched. components stays Nothing when the designer added no non-visual
            ' components.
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
    ''' WithEvents lets event handlers in the other half of this partial class attach to these
    ''' controls through Handles clauses. If a field is renamed, every matching Handles clause must
    ''' be renamed too.
    ''' </summary>
    Friend WithEvents dgv_Shift As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Pnl_Company As System.Windows.Forms.Panel
    Friend WithEvents Chk_PrintOptionComp As System.Windows.Forms.CheckBox
    Friend WithEvents btn_ClearShift As System.Windows.Forms.Button
    Friend WithEvents txt_SearchShift As CustomTextBox.CustomTextBox
    Friend WithEvents ddl_FilterBy As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_FilterBy As System.Windows.Forms.Label
    Friend WithEvents dtp_From As CustomDateTimePicker
    Friend WithEvents Lbl_DateTill As System.Windows.Forms.Label
    Friend WithEvents dtp_Till As CustomDateTimePicker
    Friend WithEvents Lbl_FromDate As System.Windows.Forms.Label
    ''' <summary>
    ''' PowerPacks shapes can only be drawn inside a ShapeContainer. LineShape1, Line_Rect1 and
    ''' Rectangle_1 need this container as their parent.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' WinForms unchecks the other radio buttons in the same parent container when one is checked.
    ''' Only one memo type can be selected per container.
    ''' </summary>
    Friend WithEvents rb_ContinousAbsenteeism As System.Windows.Forms.RadioButton
    Friend WithEvents rb_ContinousEarlyDeparture As System.Windows.Forms.RadioButton
    Friend WithEvents rb_ContinousLateArrival As System.Windows.Forms.RadioButton
    Friend WithEvents rb_EarlyDepartureMemo As System.Windows.Forms.RadioButton
    Friend WithEvents rb_AbsenteeismMemo As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_LateArrivalMemo As System.Windows.Forms.RadioButton
    Friend WithEvents ddl_GroupBy As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_GroupBy As System.Windows.Forms.Label
    Friend WithEvents Lbl_Continuous As System.Windows.Forms.Label
    Friend WithEvents Lbl_Demo As System.Windows.Forms.Label
    Friend WithEvents Line_Rect1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Lbl_Rect1 As System.Windows.Forms.Label
    ''' <summary>
    ''' ddl_Branch and ddl_Demo use the project's CustomComboBox type rather than the standard
    ''' ComboBox used by ddl_FilterBy and ddl_GroupBy.
    ''' </summary>
    Friend WithEvents ddl_Branch As CustomComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chk_AllEmp As System.Windows.Forms.CheckBox
    Friend WithEvents Rectangle_1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Lbl_Subject As System.Windows.Forms.Label
    Friend WithEvents ddl_Demo As CustomComboBox
    Friend WithEvents txt_Subject As CustomTextBox.CustomTextBox
    Friend WithEvents txt_ContinueDays As CustomTextBox.CustomTextBox
    Friend WithEvents chk_SinglePage As System.Windows.Forms.CheckBox
    Friend WithEvents lblNoOfEmp As System.Windows.Forms.Label
    Friend WithEvents tp_EmpGrp As System.Windows.Forms.TabPage
    Friend WithEvents tp_PayGrp As System.Windows.Forms.TabPage
    Friend WithEvents dgv_EmpGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents dgv_PayGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents lbl_SearchPayGrp As System.Windows.Forms.Label
    Friend WithEvents txt_SearchPayGrp As CustomTextBox.CustomTextBox
    Friend WithEvents btn_ClearPayGrp As System.Windows.Forms.Button
    Friend WithEvents lbl_SearchEmpGrp As System.Windows.Forms.Label
    Friend WithEvents btn_ClearEmpGrp As System.Windows.Forms.Button
    Friend WithEvents txt_SearchEmpGrp As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllEmpGrp As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AllPayGrp As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AllTabs As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Fields declared with Dim at class level are Private, so these values are shared only by
    ''' members of this class across both partial files.
    ''' </summary>
    Dim strCallType As String                           'Variable Assigned With The Message Id,
    Dim strHeaderName As String                        'Variable Holding The Form Name
    Dim strSql As String                                'Variable for assign the SQL Statement
    Dim blnLoad As Boolean
    Dim blnAllChecked As Boolean
    Dim blnCheckAll As Boolean                          'Boolean to define CheckAll ChkBox is Selected or Deselected
    Dim blnSort As Boolean                              'Boolean to define true if Sorting to be done Else False
    Dim blnDtp_To As Boolean
    'Columns of Company
    'Column Of Searched Company

    Dim Caller As Integer
    Dim vCurCelId As Integer                            'To Hold Cur.CellId on GridView
    Dim intRow As Integer                               'To Send Rec Number Of Main Form
    Dim intRec As Integer                               'Variable for knowing the Record Number to position
    Dim intRowCheck As Integer
    Dim intBranchID As Integer
    Dim strEmployeeList As String                       'To Catch the Employee List Generated by Function
    Dim strFieldNm As String
    Dim strSubHeader As String
    Dim strFld As String
    Dim strDevID As String
    Dim strEmpID As String
    ''' <summary>
    ''' Parameter1 to Parameter5 and the company name and address are plain strings kept at form
    ''' level. They keep their values between calls until they are assigned again.
    ''' </summary>
    Dim Parameter1 As String
    Dim Parameter2 As String
    Dim Parameter3 As String
    Dim Parameter4 As String
    Dim Parameter5 As String
    Dim ParameterCompNm As String                       'To Hold the Company Name
    Dim ParameterCompAddress As String                  'To Hold the Company Address
    ''' <summary>
    ''' dt_Startval and dt_Endval, like Min_Date and Max_Date, default to DateTime.MinValue until
    ''' they are assigned.
    ''' </summary>
    Dim dt_Startval As DateTime                         'To Hold Min Date Value
    Dim dt_Endval As DateTime                           'To Hold Max Date Value
    Dim Min_Date As DateTime
    Dim Max_Date As DateTime
    Dim HeaderCheckBox As CheckBox
    Dim strDbType As String
    ''' <summary>
    ''' WM_NCLBUTTONDOWN tells a window that the left button was pressed in its non-client area.
    ''' HT_CAPTION as wParam says the press was on the title bar, so Windows starts a window drag.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    ''' <summary>
    ''' ReleaseCapture must be called before sending the caption message. Otherwise the control that
    ''' got the click keeps mouse capture and the drag does not begin.
    ''' </summary>
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    ''' <summary>
    ''' The alias binds to the ANSI SendMessageA entry point. wParam and lParam are declared as
    ''' 32-bit Integers, which is enough for the two small constants above.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

End Class
