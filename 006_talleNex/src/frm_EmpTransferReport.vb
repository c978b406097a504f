' Declares part of a Windows Forms report form: Win32 imports for sending window messages and
' releasing mouse capture, the message constants they take, a block of form-level fields, and the
' disposal of designer-created components. The fields hold state that every method of the class
' can read and set.
Imports System.Data.OleDb
Imports System.IO.StringReader
Imports System.Text
Imports System.Text.UnicodeEncoding
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Math


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_EmpTransferReport
    Inherits System.Windows.Forms.Form

#Region "--Dll Import--"
    ''' <summary>
    ''' Declared through the ANSI entry point SendMessageA, with wParam and lParam passed as 32-bit
    ''' Integers.
    ''' </summary>
    Public Declare Function SendMessage Lib "User32.dll" Alias _
     "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, _
     ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "User32.dll" Alias _
      "ReleaseCapture" () As Boolean
    ''' <summary>
    ''' In Windows, WM_NCLBUTTONDOWN sent with hit-test code HT_CAPTION reports a left-button press
    ''' on the title bar, which starts a window move.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
#End Region

#Region "--Global Varibles--"
    Dim strCallType As String
    Dim strHeaderName As String
    Dim strSql As String
    Dim blnAllChecked As Boolean
    Dim blnCheckAll As Boolean
    Dim blnSort As Boolean
    Dim blnDtp_To As Boolean

    Dim Caller As Integer
    Dim vCurCelId As Integer
    Dim intRow As Integer
    Dim intRec, intRowCheck, intBranchID As Integer
    Dim strEmployeeList, strFieldNm, strSubHeader As String
    Dim strFld As String
    Dim strDevID As String
    Dim strDt As String
    Dim strEmpID As String
    Dim Parameter1 As String
    Dim Parameter2 As String
    Dim Parameter3 As String
    Dim Parameter4 As String
    Dim Parameter5 As String
    Dim Parameter6 As String
    Dim ParameterCompNm As String
    Dim ParameterCompAddress As String
    Dim dt_Startval As Date
    Dim dt_Endval As Date
    Dim Min_Date As Date
    Dim Max_Date As Date
    Dim HeaderCheckBox As System.Windows.Forms.CheckBox
    Dim strDbType As String
    Dim objDataSet As DataSet


#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The check skips disposal when no container was created, and when disposing is False, as
        ' in a finalizer call, where managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs in both cases, so the form's own resources are released either way.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
