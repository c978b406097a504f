' Designer half of a partial Windows Forms class. It releases the component container on disposal
' and declares the tab, grid, text box, check box, combo box and label controls as WithEvents
' fields. It also keeps form-wide state fields and imports two user32 functions with the constants
' they work with.
Imports System.Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportGroupApplied
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' Components are released only on explicit disposal (disposing True), and only if the
            ' container was created; during finalization only the base cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls; assigning a new control to a field
    ''' moves its handlers to the new instance.
    ''' </summary>
    Friend WithEvents dgv_Branch As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents tp_Company As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_SearchComp As System.Windows.Forms.Label
    Friend WithEvents btn_ClearComp As System.Windows.Forms.Button
    Friend WithEvents txt_SearchComp As CustomTextBox.CustomTextBox
    Friend WithEvents chk_AllComp As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_Company As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Pnl_Company As System.Windows.Forms.Panel
    Friend WithEvents Chk_PrintOptionComp As System.Windows.Forms.CheckBox
    Friend WithEvents ddl_CompAlign As System.Windows.Forms.ComboBox
    Friend WithEvents chk_CompNew_Page As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl_CompAlign As System.Windows.Forms.Label
    Friend WithEvents chk_CompAddress As System.Windows.Forms.CheckBox
    Friend WithEvents TC_Filteration As System.Windows.Forms.TabControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtShortName As CustomTextBox.CustomTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As CustomTextBox.CustomTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

#Region "Variables"

    ''' <summary>
    ''' Class-level Dim makes these Private fields, so their values persist across event handlers
    ''' for the life of the form.
    ''' </summary>
    Dim strCallType, strHeaderName As String
    Dim strSql As String
    Dim strDatabaseType As String
    Dim blnLoad As Boolean
    Dim blnAllChecked As Boolean
    Dim blnCheckAll As Boolean
    Dim blnSort As Boolean
    Dim Caller As Integer
    Dim vCurCelId As Integer
    Dim intRow As Integer
    Dim intRec As Integer
    Dim intRowCheck As Integer
    Dim intBranchID As Integer
    Dim intReportGroupID As Integer
    Dim strEmployeeList As String
    Dim strFieldNm, strSubHeader As String
    Dim strFld As String
    Dim strDevID, strFinalEmployee, strFilter As String
    Dim strEmpID As String
    Dim Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, ParameterCompNm, ParameterCompAddress As String

    ''' <summary>
    ''' Until assigned, these hold the Date type's default value rather than Nothing.
    ''' </summary>
    Dim dt_Startval As Date
    Dim dt_Endval As Date
    Dim Min_Date As Date
    Dim Max_Date As Date

    ''' <summary>
    ''' Stays Nothing until a CheckBox instance is assigned.
    ''' </summary>
    Dim HeaderCheckBox As CheckBox

#End Region

#Region "DLL Import & Constant"

    ''' <summary>
    ''' WM_NCLBUTTONDOWN is the Win32 message for a left-button press outside the client area, and
    ''' HT_CAPTION is the hit-test code for the title bar; sent together, Windows treats the press
    ''' as a caption click and begins moving the window.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' Sends the message synchronously to hWnd and returns the window procedure's result.
    ''' </summary>
    <System.Runtime.InteropServices.DllImportAttribute("user32.dll", EntryPoint:="SendMessage")> _
    Public Shared Function SendMessage(ByVal hWnd As System.IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Releases the mouse capture held by the current thread so the system can take over the mouse
    ''' for a move.
    ''' </summary>
    <System.Runtime.InteropServices.DllImportAttribute("user32.dll", EntryPoint:="ReleaseCapture")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

#End Region

End Class
