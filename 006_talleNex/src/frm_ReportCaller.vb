' Declares the controls, private state and Win32 entry points of a report-setup form, and releases
' its components on disposal. The controls include grids for shifts, employee groups, pay groups
' and print options, a from and till date pair, filter, group-by and branch combo boxes, and
' search boxes with clear buttons. Private fields hold text, flags, counters, report parameters
' and date bounds shared across the class. Dispose frees the designer's component container before
' base form disposal.
Imports CustomGridView.CustomGridView
Imports CustomTextBox
Imports CustomCombobox

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ReportCaller
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses, and
    ''' rebinds those handlers whenever a field is assigned a new control.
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
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents ddl_GroupBy As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_GroupBy As System.Windows.Forms.Label
    Friend WithEvents txt_DispFields As System.Windows.Forms.TextBox
    Friend WithEvents chk_AllField As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_PrintOption As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Rectangle_1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Line_Rect1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Lbl_Rect1 As System.Windows.Forms.Label
    Friend WithEvents ddl_Branch As CustomComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblNoOfEmp As System.Windows.Forms.Label
    Friend WithEvents tp_EmpGrp As System.Windows.Forms.TabPage
    Friend WithEvents tp_PayGrp As System.Windows.Forms.TabPage
    Friend WithEvents dgv_EmpGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents dgv_PayGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents chk_AllTabs As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_SearchEmpGrp As System.Windows.Forms.Label
    Friend WithEvents btn_ClearEmpGrp As System.Windows.Forms.Button
    Friend WithEvents txt_SearchEmpGrp As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_SearchPayGrp As System.Windows.Forms.Label
    Friend WithEvents btn_ClearPayGrp As System.Windows.Forms.Button
    Friend WithEvents txt_SearchPayGrp As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllEmpGrp As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AllPayGrp As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' String, Boolean and Integer fields start as Nothing, False and 0 until assigned.
    ''' </summary>
    Private strCallType As String
    Private strHeaderName As String
    Private strSql As String
    Private blnLoad As Boolean
    Private blnAllChecked As Boolean
    Private blnCheckAll As Boolean
    Private blnSort As Boolean
    Private blnDtp_To As Boolean

    Private Caller As Integer
    Private vCurCelId As Integer
    Private intRow As Integer
    Private intRec As Integer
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

    ''' <summary>
    ''' Date fields start at Date.MinValue until assigned, so comparisons against them before
    ''' assignment use that value.
    ''' </summary>
    Private dt_Startval As Date
    Private dt_Endval As Date
    Private Min_Date As Date
    Private Max_Date As Date

    Private strDbType As String


    ''' <summary>
    ''' The Alias binds to the ANSI SendMessageA export, and the Integer wParam and lParam are
    ''' passed as 32-bit values.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, _
                 ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    ''' <summary>
    ''' ReleaseCapture followed by sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat a
    ''' mouse press as one on the title bar, so the window can be dragged.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures MyBase.Dispose runs even when components.Dispose throws, so the form's
        ' own handle and resources are still released.
        Try
            ' When disposing is False the call comes from the finalizer, where managed objects
            ' must not be touched, and components stays Nothing if nothing was added to the
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
