' Declares the designer-side half of a Windows form: the child controls it shows, their disposal,
' two Win32 imports for window messaging, and the form-level fields that other parts of the class
' share. The controls include several custom combo boxes, two custom grids for current and new
' employee lists, a date picker and save, exit and apply buttons. The fields cache DataSets,
' DataTables, ids and flags between event handlers, and all start at their type defaults.
#Region "NameSpace"
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms
Imports System.Drawing
Imports Oracle.DataAccess.Types
Imports System.Drawing.Drawing2D
Imports BL = BCLWorkforce
Imports CustomGridView.CustomGridView
Imports System.Data.OleDb
Imports talleNex.General
#End Region
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_EmpTransfer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is created only when the designer adds container-owned components, so the
        ' Nothing check avoids a NullReferenceException. When disposing is False the call comes
        ' from the finalizer, and managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call releases the window handle and the child controls, so it runs after the
        ' component container is disposed.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ddl_text As CustomComboBox
    Friend WithEvents ddl_company As CustomComboBox
    Friend WithEvents lbl_company As System.Windows.Forms.Label
    Friend WithEvents ddl_branch As CustomComboBox
    Friend WithEvents lbl_branch As System.Windows.Forms.Label
    Friend WithEvents ddl_department As CustomComboBox
    Friend WithEvents lbl_department As System.Windows.Forms.Label
    Friend WithEvents ddl_EmpGroup As CustomComboBox
    Friend WithEvents lbl_empgroup As System.Windows.Forms.Label
    Friend WithEvents lbl_text As System.Windows.Forms.Label
    Friend WithEvents dgv_CurrentEmpList As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ddl_newtext As CustomComboBox
    Friend WithEvents dgv_NewEmpList As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents dtp_ApplicableFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_Appfrom As System.Windows.Forms.Label
    Friend WithEvents ddl_SelectText As CustomComboBox
    Friend WithEvents chk_All As System.Windows.Forms.CheckBox
    Friend WithEvents btn_ApplyAll As System.Windows.Forms.Button
    Friend WithEvents ddl_CurrLeavegrp As CustomComboBox
    Friend WithEvents ddl_NewLeavegrp As CustomComboBox
    Friend WithEvents lbl_shift As System.Windows.Forms.Label
    Friend WithEvents ddl_shift As CustomComboBox
    ''' <summary>
    ''' SendMessageA is the ANSI entry point of SendMessage and returns the window procedure's
    ''' result synchronously.
    ''' </summary>
    Declare Function SendMessage Lib "user32.dll" _
Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' 161 is the Win32 WM_NCLBUTTONDOWN message. Sent with HT_CAPTION (2) as wParam, the window
    ''' treats the press as a click on its title bar, so the system starts a move drag.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN = 161
    Public Const HT_CAPTION = 2

    ''' <summary>
    ''' Calling this before the SendMessage frees the mouse capture held by whatever control took
    ''' the click, so the system can take over the drag.
    ''' </summary>
    Declare Function ReleaseCapture Lib "user32.dll" Alias _
    "ReleaseCapture" () As Boolean

#Region "Declaration"
    ''' <summary>
    ''' Class-level fields keep their value across events; Booleans start False, Integers 0 and
    ''' object references Nothing until assigned.
    ''' </summary>
    Dim objDataSet As DataSet
    Dim blnNew As Boolean
    Dim blnEdit As Boolean
    Dim strCallType, strFormHeader, strEmpName As String
    Dim strFormEntry As String
    Dim _strDbType As String

    Dim strAutoProcess As String
    Dim strNewText As String
    Dim strFormName As String
    Dim strEmpNm As String
    Dim strTagType As String
    Dim strNm As String
    Dim strFile As String
    Dim blnLoad, blnSizeChange As Boolean
    Dim blnadd, blndelete, blnchk, blnApply As Boolean
    Dim strDatabaseType As String
    Dim strCompName, strBranchName, strdeptName, StrEmpgrpname As String
    Dim strcurr, strnew As String
    Dim intMaster_Id As Integer
    Dim intMaster_Filter1_Id As Integer
    Dim intMaster_Filter2_Id As Integer
    Dim intCompany_Id As Integer
    Dim intEmp_category_Id As Integer

    Dim intRowCheck As Integer
    Dim intEmpID As Integer
    Dim intOldId, intNewId As Integer

#End Region

#Region "datatable declaration"

    'employee change details

    Dim intdesign, intgrade, intleavegrp, intshiftgrp, intholidaygrp, intshift_id As Integer
#End Region

#Region "view details"
    Dim dt_filterEmp, dt_filterEmp1, dt_comp As DataTable
    Dim dttmp_dept, dttmp_grade, dttmp_design, dttmp_leave, dttmp_branch, dt_holiday, dttmp_shiftgrp, dttmp_empgrp As DataTable
    ''' <summary>
    ''' This is a DateTime value, not a picker control, and it holds DateTime.MinValue until
    ''' assigned.
    ''' </summary>
    Dim dtp_validfrom As DateTime
#End Region

End Class
