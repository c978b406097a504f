' Defines the designer half of a form that declares its search boxes, clear buttons, "all"
' checkboxes, shift and shift-group grids and a round-off option, and frees designer components on
' dispose. The fields below hold DataTables, selected IDs and flags as state shared across the
' form's handlers. Two user32 imports and their constants let a mouse press be turned into a
' title-bar drag.
Imports CrystalDecisions.CrystalReports.Engine
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_ApplyRateToAlw
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose. On the finalizer path disposing is
        ' False, and components stays Nothing when the designer added none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases, so the window handle and child controls are still
        ' released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the class attach through Handles clauses, and each
    ''' search box has its own clear button.
    ''' </summary>
    Friend WithEvents btn_ClearDesg As System.Windows.Forms.Button
    Friend WithEvents txt_SearchDesg As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_SearchShift As System.Windows.Forms.Label
    Friend WithEvents btn_ClearShiftGroup As System.Windows.Forms.Button
    Friend WithEvents txt_SearchShiftGroup As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_SearchGrade As System.Windows.Forms.Label
    Friend WithEvents btn_ClearGrade As System.Windows.Forms.Button
    Friend WithEvents txt_SearchGrade As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_SearchEmpGroup As System.Windows.Forms.Label
    Friend WithEvents btn_ClearEmpGroup As System.Windows.Forms.Button
    Friend WithEvents txt_SearchEmpGroup As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllComp As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AllDept As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AllDesig As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AllGrade As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AllEmpGrp As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Shift As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents dgv_ShiftGroup As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents btn_ClearShift As System.Windows.Forms.Button
    Friend WithEvents txt_SearchShift As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllShift As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AllShiftGroup As System.Windows.Forms.CheckBox
    Friend WithEvents chkRoundOff As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' These start as Nothing, 0 or False until code in the class assigns them.
    ''' </summary>
    Dim strDBType As String
    Dim strFrmTag As String
    Dim strFieldNm As String
    Dim strFieldNmPaygrp As String
    Dim dt_Paygroup As DataTable
    Dim dt_Employee As DataTable
    Dim dt_Alw_Ded As DataTable
    Dim dt_FilterEmp As DataTable
    Dim dt_FilterPaygrp As DataTable
    Dim blnSizeChange As Boolean
    Dim blnSort As Boolean
    Dim intPaygrpID As Integer
    Dim intEmpID As Integer
    Dim intAlw_ID As Integer
    Dim intBranchID As Integer
    Dim intRow As Integer
    Dim intrec As Integer
    Dim intRowCheck As Integer
    Dim Dt_company As DataTable
    Dim dt_Branch As DataTable
    Dim dt_department As DataTable
    Dim Dt_Designation As DataTable
    Dim Dt_EmpGrp As DataTable
    Dim dt_shift As DataTable
    Dim Dt_Grade As DataTable
    Dim Dt_ShiftGroup As DataTable
    Dim Dt_ShiftMst As DataTable
    Dim Dt_EmpList As DataTable
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION tells Windows that a left button went down on the caption.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' Releasing capture first lets the system take over the mouse, so the caption message starts a
    ''' window move.
    ''' </summary>
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean

End Class
