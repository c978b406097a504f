' Declares the designer half of a Windows Forms form: the hosted controls, the state fields the
' form's logic works with, and two user32 imports. The Dispose override frees the designer's
' component container and then always hands off to the base form. Controls cover employee,
' employee-group and pay-group tabs, each with a grid, a search box and a select-all check box.
' The DataTables and strings are only declared here and start empty.
Imports System.Data
Imports System.Data.OleDb
Imports System.Math
Imports System.Text
Imports System.Runtime.InteropServices
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports NotificationWindow


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ReportCallerLoanAdvance
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal. When disposing is False (finalizer
        ' path), managed objects must not be touched, and components stays Nothing if the designer
        ' never added a non-control component.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs in both cases, so the window handle and child controls are released
        ' even when components was Nothing.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Container the designer uses for non-visual components; it can remain Nothing, which is why
    ''' Dispose checks it first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dgv_ShiftGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tp_Employee As System.Windows.Forms.TabPage
    Friend WithEvents chk_AllEmp As System.Windows.Forms.CheckBox
    Friend WithEvents lblNoOfEmp As System.Windows.Forms.Label
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents dgv_EmpList As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents rbtnloanOutstanding As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnAdvoutstanding As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnLoandetail As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnAdvdetail As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnLoanSummery As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnAdvSummary As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents tp_PayGrp As System.Windows.Forms.TabPage
    Friend WithEvents tp_EmpGrp As System.Windows.Forms.TabPage
    Friend WithEvents dgv_EmpGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents btn_ClearEmpGrp As System.Windows.Forms.Button
    Friend WithEvents txt_SearchEmpGrp As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_SearchEmpGrp As System.Windows.Forms.Label
    Friend WithEvents dgv_PayGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents btn_ClearPayGrp As System.Windows.Forms.Button
    Friend WithEvents txt_SearchPayGrp As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_SearchPayGrp As System.Windows.Forms.Label
    Friend WithEvents chk_AllEmpGrp As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AllPayGrp As System.Windows.Forms.CheckBox
    Friend WithEvents ShapeContainer4 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents chk_AllTabs As System.Windows.Forms.CheckBox
    Friend WithEvents dtp_From As CustomDateTimePicker

#Region " Variable Declaration "
    Private strCallType As String
    Dim strHeaderName As String
    Dim strSql As String
    Dim strDbType As String
    Dim strCall As String
    Dim Filter As String
    Dim strFieldNm As String
    ''' <summary>
    ''' The Boolean flags here start False, and every DataTable below starts Nothing until assigned,
    ''' so any read before loading must allow for an empty value.
    ''' </summary>
    Dim blnAllChecked As Boolean
    Dim blnCheckAll As Boolean
    Dim blnSort As Boolean
    Dim blnDtp_To As Boolean
    Dim blnSizeChange As Boolean
    Dim Dt_company As DataTable
    Dim dt_Branch As DataTable
    Dim dt_department As DataTable
    Dim Dt_designation As DataTable
    Dim Dt_shiftgrp As DataTable
    Dim Dt_shift As DataTable
    Dim Dt_Grade As DataTable
    Dim Dt_EmpGroup As DataTable
    Dim Dt_Device As DataTable
    Dim Dt_EmpGrp As DataTable
    Dim Dt_PayGrp As DataTable
    Dim Dt_EmpList As DataTable
    Dim Caller As Int32
    Dim HeaderCheckBox As CheckBox

    Private TotalCheckedCheckBoxes As Int32
    Private TotalCheckBoxes As Integer
    Private intBranchID As Int32
    Private intRow As Integer
    Private intrec As Integer
    Private intRowCheck As Int32
    ''' <summary>
    ''' These four Date fields default to Date.MinValue until something assigns them.
    ''' </summary>
    Private Min_date As Date
    Private Max_date As Date
    Private dt_Startval As Date
    Private dt_Endval As Date
    Private strEmpID As String
    ''' <summary>
    ''' The five parameter strings and the two company strings start as Nothing, not as empty
    ''' strings.
    ''' </summary>
    Private Parameter1 As String
    Private Parameter2 As String
    Private Parameter3 As String
    Private Parameter4 As String
    Private Parameter5 As String
    Private ParameterCompNm As String
    Private ParameterCompAddress As String
    Private strFilterBy As String
    Private strSubHeader As String

    '-- Variables used for Searching --

    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    ''' <summary>
    ''' WM_NCLBUTTONDOWN is the Win32 message for a left press in a window's non-client area, and
    ''' HT_CAPTION is the hit-test code for the title bar. Sent together, they make the system treat
    ''' a press as the start of a title-bar drag.
    ''' </summary>
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' Binds directly to user32 SendMessage. Because wParam and lParam are declared Integer, values
    ''' passed through this signature are 32-bit.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SendMessage")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' ReleaseCapture frees mouse capture held by a window of the calling thread. It must run
    ''' before such a SendMessage so the system can take over the mouse for the move.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

#End Region

End Class
