' Holds the designer-declared half of a Windows Forms window for choosing daily punch report
' options. Radio buttons pick a report style, and two tab pages each pair a search box, clear
' button, select-all check box and grid for employee groups and pay groups. Private fields hold
' query text, selection flags, row counters and date bounds for the class's other partial parts,
' and Win32 imports are declared for moving the window.
Imports System.Data.OleDb
Imports System.Text
Imports System.Windows.Forms.Form

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ReportCaller_Daily
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so the managed component
            ' container is left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents rbtn_RawPunch As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_DevicePunch As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_PunchInOut As System.Windows.Forms.RadioButton
    Friend WithEvents tp_EmpGrp As System.Windows.Forms.TabPage
    Friend WithEvents tp_PayGrp As System.Windows.Forms.TabPage
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_SearchEmpGrp As System.Windows.Forms.Label
    Friend WithEvents btn_ClearEmpGrp As System.Windows.Forms.Button
    Friend WithEvents txt_SearchEmpGrp As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllEmpGrp As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_EmpGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents lbl_SearchPayGrp As System.Windows.Forms.Label
    Friend WithEvents btn_ClearPayGrp As System.Windows.Forms.Button
    Friend WithEvents txt_SearchPayGrp As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllPayGrp As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_PayGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents chk_AllTabs As System.Windows.Forms.CheckBox
    Friend WithEvents rbtnAllPunchWithImageTemp As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnInOutImageTemp As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnInOutTemp As System.Windows.Forms.RadioButton

#Region "User Defined Variables"
    Private strCallType, strHeaderName As String
    Private strSql As String
    Private blnLoad, blnAllChecked, blnCheckAll, blnSort, blnDtp_To As Boolean
    Private Caller, vCurCelId, intRow, intRec, intRowCheck As Integer
    Private intBranchID As Integer
    Private strEmployeeList, strFieldNm, strSubHeader, strFld, strDevID, strEmpID As String
    Private Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, ParameterCompNm, ParameterCompAddress As String
    ''' <summary>
    ''' Until assigned, each DateTime field holds DateTime.MinValue rather than Nothing.
    ''' </summary>
    Private dt_Startval, dt_Endval, Min_Date, Max_Date As DateTime
    ''' <summary>
    ''' Stays Nothing until some method assigns a DataRow array, so readers must check before
    ''' indexing.
    ''' </summary>
    Private drow() As DataRow
    Private HeaderCheckBox As CheckBox
    Private strDbType As String
#End Region
    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat a mouse press as a press on the
    ''' title bar, which drags the window.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' Mouse capture must be released before that message is sent, or Windows will not start the
    ''' drag.
    ''' </summary>
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean

End Class
