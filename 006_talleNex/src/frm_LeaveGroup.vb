' Holds one part of a Windows Forms class: the designer's cleanup of its component container, two
' event-enabled controls, the form's state fields, and Win32 declarations for sending window
' messages.
#Region "Imports"

Imports BL
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_LeaveGroup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is False when this runs from a finalizer, so the managed component
            ' container is released only on an explicit Dispose; components stays Nothing if no
            ' designer component was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still releases its handle and child controls even
            ' if disposing a component throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to this control's events through Handles clauses.
    ''' </summary>
    Friend WithEvents txt_cmpyworking_daysRequired As CustomTextBox.CustomTextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label

    Private strCallType As String
    Private strFormHeader As String
    Private strNewText As String
    Private strDatabaseType As String
    Private strLoadName As String
    Private strLoadYear As String
    Private strAutocr As String
    Private objDataSet As DataSet
    Private blnNew, blnEdit, blnview As Boolean
    Private blnDataLoad, blnChk, blnCompOff As Boolean
    Private blnSelectMonth As Boolean
    Private blnSizeChange As Boolean
    Private blnFormLoad As Boolean
    Private blnChanged As Boolean
    Private blnAdd As Boolean
    Private blnEnterChanged As Boolean
    ''' <summary>
    ''' In VB.NET every name listed before As takes that type, so all three are Integer.
    ''' </summary>
    Private intLeave_GrpID, i, intSno As Integer
    Private intHalf_LeaveId, intFull_LeaveId As Integer
    Private intChk_HalfLeave As Integer
    Private intChk_FullLeave As Integer
    Private intchk_workng As Integer
    Private intchk_mnth As Integer
    Private intchk_comp As Integer
    Private intLeaveId As Integer
    Private intEmpWork As Integer
    Private intvalidateleaveid As Integer

    Private strQuery As String
    Private strColNm As String
    Private BackColorValue As String
    Private ForeColorValue As String
    Private BackTextColor As System.Drawing.Color
    Private ForeTextColor As System.Drawing.Color
    Private TxtBox As TextBox

    ''' <summary>
    ''' declare variables
    ''' </summary>
    ''' <remarks></remarks>
    Private date_Applicable As Date
    Private dt_apply_from As Date
    Private dtp_AppMonth As Date

    Private df As MyProgress

    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION to a window after ReleaseCapture makes Windows
    ''' treat the mouse press as one on the title bar, which starts a drag move.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, _
                                                          ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean

    ''' <summary>
    ''' Non-client left-button-down message; the hit-test value 2 below denotes the caption area.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = 2

    Private intRow, intCol As Integer
    Private intTotalAlwd As Integer
    Private intid, intPriority, intRec, intcheck As Integer
    Private FindIndex As Integer
    Private rowIndex As Integer
    Private intpriorityset As Integer
    Private intprioritynotset As Integer
    Private intchk_Priority As Integer
End Class
