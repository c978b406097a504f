' Declares the designer-side part of a log report form: its Dispose logic, two custom search text
' boxes with three labels, and class-level state for query text, report parameters and date
' bounds. Dispose releases the designer's component container before the base form cleans up. No
' method here reads or writes the fields.
Imports System.Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_logReport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only when disposing is True, meaning an explicit Dispose
            ' call rather than finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Being inside Finally, the base form still releases its resources even if disposing
            ' the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txt_SearchTransactionLog As CustomTextBox.CustomTextBox
    Friend WithEvents txt_SearchUserWiseLog As CustomTextBox.CustomTextBox
    Friend WithEvents Lbl_SearchMasterLog As System.Windows.Forms.Label
    Friend WithEvents Lbl_SearchTransactionLog As System.Windows.Forms.Label
    Friend WithEvents Lbl_SearchUserWiseLog As System.Windows.Forms.Label

#Region "Variables"

    ''' <summary>
    ''' One Dim with commas makes all three names String.
    ''' </summary>
    Dim strCallType, strHeaderName, strSql As String
    Dim strDatabaseType As String
    Dim blnLoad As Boolean

    ''' <summary>
    ''' ReleaseCapture, then SendMessage with WM_NCLBUTTONDOWN and HT_CAPTION, makes Windows treat a
    ''' mouse press as a title-bar press, starting a window drag.
    ''' </summary>
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    Dim blnAllChecked As Boolean


    Dim Caller As Integer
    Dim vCurCelId As Integer
    Dim intRow As Integer
    Dim intRec As Integer
    Dim intRowCheck As Integer

    Dim intDevID As Integer

    Dim strUserTransaction As String
    Dim strTransaction As String
    Dim strUser As String
    Dim strTabNm As String
    Dim strMaster As String
    Dim strEmployeeList As String
    Dim strFieldNm As String
    Dim strSubHeader As String
    Dim strFld As String
    Dim strEmpID As String
    Dim strUserId As String
    Dim strTransactionId As String

    Dim Parameter1 As String
    Dim Parameter2 As String
    Dim Parameter3 As String
    Dim Parameter4 As String
    Dim Parameter5 As String
    Dim ParameterCompNm As String
    Dim ParameterCompAddress As String
    Dim dt_Startval As Date
    Dim dt_Endval As Date
    Dim Min_Date As Date
    Dim Max_Date As Date

#End Region

End Class
