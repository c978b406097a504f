' Partial designer half of a Windows Forms form that declares its option controls, the
' window-message constants and user32 imports, and the private fields shared with the form's other
' partial code. The Dispose override releases the designer component container before the base
' form cleans up.
Imports System.Math
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_SalaryReportCaller
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the component container
        ' throws.
        Try
            ' components stays Nothing when the designer added no components, so it is only
            ' disposed on an explicit dispose and never from the finalizer path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chk_defaultTemp As CheckBox
    Friend WithEvents ddl_tempPayslip As System.Windows.Forms.ComboBox
    Friend WithEvents chk_PayslipOnNewPage As CheckBox
    Friend WithEvents chk_ShowPayslip As CheckBox
    Friend WithEvents rbtn_SalVariance As RadioButton
    Friend WithEvents rbtn_ClaimReimbursement As RadioButton
    Friend WithEvents rbtn_PaidReimbursement As RadioButton

    ''' <summary>
    ''' In Win32, WM_NCLBUTTONDOWN is the non-client left-button-down message and HT_CAPTION is the
    ''' hit-test code for a window's title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' Declared without a body because the runtime binds it to the user32 export of the same name.
    ''' </summary>
    <System.Runtime.InteropServices.DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As System.IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <System.Runtime.InteropServices.DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    Dim strCallType, strHeaderName As String
    Dim strSql As String
    Dim blnLoad As Boolean
    Dim blnAllChecked, blnCheckAll, blnSort, blnDtp_To As Boolean
    Private Caller As Integer
    Dim vCurCelId, intRow, intRec, intRowCheck As Integer
    Private intBranchID As Integer
    Private strEmployeeList, strFieldNm, strSubHeader, strFld As String
    Private strDevID, strEmpID As String
    Dim Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, Parameter6 As String
    Dim ParameterCompNm, ParameterCompAddress As String
    Dim strAlwID As String
    Dim dt_Startval, dt_Endval, Min_Date, Max_Date As Date
    Private HeaderCheckBox As CheckBox
#Region "Property Procedures"

    Private strDbType As String
    Private _conf() As String
#End Region

End Class
