' Declares the designer half of a report-selection dialog: radio buttons for the report types
' named in their fields, an all-tabs check box, and a path text box with a browse button and
' folder dialog. Form-wide fields hold SQL text, report parameters, date bounds, IDs and selection
' flags for the rest of the class to share. Two user32 imports with their message constants are
' also declared. Disposal frees designer components before the base form.
Imports System.Runtime.InteropServices
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports VB = Microsoft.VisualBasic
Imports System.Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_EsicReportCaller
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents rbtn_Form53 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_Form3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_Esic_TIC As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_form5 As System.Windows.Forms.RadioButton
    Friend WithEvents chk_AllTabs As System.Windows.Forms.CheckBox
    Friend WithEvents rbtn_eReturn As System.Windows.Forms.RadioButton
    Friend WithEvents txt_BrowsePath As CustomTextBox.CustomTextBox
    Friend WithEvents btn_Browse As System.Windows.Forms.Button
    ''' <summary>
    ''' The folder dialog is declared beside btn_Browse and txt_BrowsePath, but this part of the
    ''' class does not connect them.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

#Region " GLOBAL DECLARATION "

    Private strCallType, strHeaderName As String
    Private strSql As String
    Private blnAllChecked As Boolean
    Private blnCheckAll As Boolean
    Private blnSort As Boolean
    Private blnDtp_To As Boolean
    Dim Caller As Integer
    Dim vCurCelId As Integer
    Dim intRow As Integer
    Dim intRec As Integer
    Dim intRowCheck As Integer
    Dim intBranchID As Integer
    Dim strEmployeeList As String
    Dim strFieldNm As String
    Dim strSubHeader As String
    Dim strFld As String
    Dim strDevID, strEmpID As String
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

    '-------------EmpList HeaderCheckBox
    Private HeaderCheckBox As CheckBox
    Private strDbType As String
    Dim objDataSet As DataSet

    Private intBankSubmit As Integer
    Private intBankDrawn As Integer
    ''' <summary>
    ''' Under Win32, sending WM_NCLBUTTONDOWN (&amp;HA1) with HT_CAPTION (&amp;H2) as wParam makes
    ''' Windows treat a press as a click on the title bar, so the form follows the mouse.
    ''' ReleaseCapture is called before SendMessage so the clicked control no longer holds the
    ''' mouse.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    <DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    <DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is False during finalization, so managed components are only released on
            ' an explicit Dispose, and components is Nothing when the designer created none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally runs the base cleanup even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
