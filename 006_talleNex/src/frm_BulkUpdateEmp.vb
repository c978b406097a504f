Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_BulkUpdateEmp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if disposing the component container throws,
        ' so the window handle is still released.
        Try
            ' When disposing is False the call comes from the finalizer, and managed objects must
            ' not be touched. The Nothing check also covers a form whose container was never
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tp_Employee As System.Windows.Forms.TabPage
    Friend WithEvents lbl_Search As System.Windows.Forms.Label
    Friend WithEvents chk_AllEmp As System.Windows.Forms.CheckBox
    Friend WithEvents txt_Search As CustomTextBox.CustomTextBox
    Friend WithEvents dgv_EmpList As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents tp_EmployeeDemo As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_FieldName As System.Windows.Forms.Label
    Friend WithEvents ddl_GroupFieldDetail As CustomComboBox
    Friend WithEvents btn_ApplyAll As System.Windows.Forms.Button
    Friend WithEvents dtp_FieldDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents ddl_GroupField As CustomComboBox
    Friend WithEvents ddl_FieldNameOfGroup As CustomComboBox
    Friend WithEvents btn_SaveAll As System.Windows.Forms.Button
    Friend WithEvents tp_Employee_Group As System.Windows.Forms.TabPage
    Friend WithEvents lbl_SearchEmpGrp As System.Windows.Forms.Label
    Friend WithEvents txt_SearchEmpGrp As CustomTextBox.CustomTextBox
    Friend WithEvents btn_ClearEmpGroup As System.Windows.Forms.Button
    Friend WithEvents chk_AllEmployeeGroup As System.Windows.Forms.CheckBox
    Friend WithEvents dgv_EmpListGroup As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents ddl_BulkGrpFld As CustomComboBox
    Friend WithEvents Lbl_SelectShift As System.Windows.Forms.Label
    Friend WithEvents lbl_EmpStatus As System.Windows.Forms.Label
    ''' <summary>
    ''' This is a standard ComboBox, unlike the CustomComboBox controls above, so only the members
    ''' of the standard control are available on it.
    ''' </summary>
    Friend WithEvents ddl_EmpStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblNoOfEmp As System.Windows.Forms.Label
    Friend WithEvents lblNoOfEmp_Group As System.Windows.Forms.Label
    Friend WithEvents rbtn_General_Info As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_EmpGroupInfo As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread. Its handler can touch controls directly,
    ''' but a long handler freezes the form.
    ''' </summary>
    Friend WithEvents Timer_VidoHelp As System.Windows.Forms.Timer

    'Declaration for Progress Window

    Private strCallType As String                           ' TO HOLD FORM CALL TYPE
    Private strHeaderName As String                         ' TO HOLD FORMNAME
    Private strSql As String                                ' TO HOLD SQL QUERY
    Private strGroupField As String                         ' TO HOLD GROUP FIELD NAME
    Private strDatabaseType As String
    ''' <summary>
    ''' Boolean fields start as False until they are set.
    ''' </summary>
    Private blnLoad As Boolean                              ' TO CHECK WHETHER CHECKBOXES ARE ALREADY CHECKED OR UNCHEKCED
    Private blnAllChecked As Boolean                        ' TO CHECK WHETHER ALL CHECKBOXES ARE CHECKED OR UNCHECKED (in Grid)
    Private bln_Bulk_Emp As Boolean                         ' To check whether Bulk Update Employee Records are updated or new record inserted
    Private bln_Bulk_Emp_Grp As Boolean                     ' To check whether Bulk Update Employee Groups Records are updated or new record inserted
    Private blnAllowChange As Boolean                       ' To Check whether Changes are allowed in datagridview
    Private blnApplyClick As Boolean                        ' To check whether apply button is clicked
    Private blnFillEmp As Boolean                           ' To check whether employee records are inserted or not
    Private blnEmpstatus As Boolean                         'To check whether code is to be executed or not

    ''' <summary>
    ''' Integer fields start at 0 until they are assigned.
    ''' </summary>
    Private Caller As Integer                               ' TO STORE TYPE OF GRAPH TO BE FILLED 
    Private vCurCelId As Integer                            ' TO STORE CURRENT CELL VALUE
    Private intRow As Integer                               ' TO STORE NO OF ROWS COUNT IN GRID
    Private intRec As Integer                               ' TO STORE INDEX OF RECORDSET
    Private intRowCheck As Integer                          ' TO STORE THE NO OF CELLS CHECKED
    Private intDevID As Integer                             ' TO STORE DEVICE ID
    Private intEmpId As Integer                             ' TO STORE SAVED EMPLOYEE ID
    Private intRowSelct As Integer                          ' TO STORE THE SELECTED INDEX OF GRID
    Private intShftId As Integer                            ' TO STORE THE SHIFT VALUE FOR LATER USE

    Private strEmployeeList As String                       ' TO STORE EMPLOYEE LIST
    Private strFieldNm As String                            ' TO STORE FIELD NAME OF THE GRID VALUE
    Private strSubHeader As String                          ' TO STORE SUB HEADER  
    Private strFld As String                                ' TO STORE SELECTED FIELD NAMES
    Private strChkFld As String                             ' TO STORE SELECTED FIELD
    Private strBulkGrpField As String                       ' TO STORE GROUP FIELD
    Private strEmpID As String                              ' TO STORE EMPLOYEE ID
    Private Parameter1 As String                            ' TO STORE SELECTED PARAMETER COMPANY ID
    Private Parameter2 As String                            ' TO STORE SELECTED PARAMETER BRANCH ID
    Private Parameter3 As String                            ' TO STORE SELECTED PARAMETER DEPARTMENT ID
    Private Parameter4 As String                            ' TO STORE SELECTED PARAMETER EMPLOYEE ID (For History)
    Private Parameter5 As String                            ' TO STORE SELECTED PARAMETER DEVICE ID
    Private ParameterCompNm As String                       ' TO STORE COMPANY NAME
    Private ParameterCompAddress As String                  ' TO STORE COMPANY ADDRESS

    ''' <summary>
    ''' Date fields start at Date.MinValue until they are assigned. A comparison against one that
    ''' was never set uses that value.
    ''' </summary>
    Private dt_Startval As Date                             ' TO STORE AS DATE FROM CONTROL
    Private dt_Endval As Date                               ' TO STORE TO DATE FROM CONTROL
    ''' <summary>
    ''' Min_Date and Max_Date stay at Date.MinValue until they are assigned, so an unset range
    ''' begins and ends at the same minimum value.
    ''' </summary>
    Private Min_Date As Date                                ' TO HOLD MINIMUM DATE OF TMPATTENDANCE
    Private Max_Date As Date                                ' TO HOLD MAXIMUM DATE OF TMPATTENDANCE

    Private dt_EmpDate As Date                              ' TO STORE EMPLOYEE DATE

    ''' <summary>
    ''' Both DataSets are Nothing until they are filled. Tables must be looked up only after that.
    ''' </summary>
    Private Ds_FieldsInfo As DataSet                        ' TO STORE EMPLOYEE FIELD INFORMATOIN  
    Private Ds_FieldsInfoNm As DataSet                      ' TO STORE EMPLOYEE FIELD NAMES

    Private strFstFldNm As String                           ' TO STORE FIRST FIELD NAME
    Private strSecFldNm As String                           ' TO STORE SECOND FIELD NAME
    Private strFields As String                             ' TO STORE FIELD NAME
    Private strFldName As String                            ' TO STORE EMPLOYEE SEARCHED FIELD NAME
    Private strFldLstName As String                         ' TO STORE EMPLOYEE SEARCHED FIELD LABEL NAME
    Private strLeftDate As String                           ' TO STORE EMPLOYEE LEFT DATE
    Private strGroupFieldDetail As String                   ' TO STORE GROUP FIELD DETAIL
    ''' <summary>
    ''' This holds one reference at a time. Assigning it to another dynamic textbox drops access to
    ''' the previous one through this field.
    ''' </summary>
    Private TxtBox As TextBox                               ' REFERRING TO THE DYNAMIC TEXTBOXES
    ''' <summary>
    ''' Same rule as TxtBox: only the date picker assigned last is reachable through this field.
    ''' </summary>
    Private dtp As DateTimePicker                           ' REFERRING TO THE DYNAMIC DATETIMEPICKER
    ''' <summary>
    ''' This is a single reference and not a collection, so only the header checkbox assigned last
    ''' is reachable through it.
    ''' </summary>
    Private HeaderCheckBox As CheckBox                      ' REFERRING TO THE HEADER OF GRID IN USE
    ''' <summary>
    ''' Holds one header checkbox reference for the group grid. It is kept apart from HeaderCheckBox
    ''' so that toggling one grid's header never changes the other's.
    ''' </summary>
    Private HeaderCheckBox_Group As CheckBox                ' REFERRING TO THE HEADER OF GRID IN USE
    ''' <summary>
    ''' WM_NCLBUTTONDOWN is the Win32 message for a left button press outside the client area.
    ''' Sending it with HT_CAPTION makes Windows treat the press as a grab on the title bar, which
    ''' lets a window without a normal caption be dragged.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    ''' <summary>
    ''' HT_CAPTION is the Win32 hit-test code for the title bar. It goes in wParam together with
    ''' WM_NCLBUTTONDOWN.
    ''' </summary>
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' SendMessage waits until the window procedure has handled the message. With WM_NCLBUTTONDOWN
    ''' and HT_CAPTION the default handler starts a modal move loop, so the call returns only when
    ''' the mouse button is released.
    ''' </summary>
    <DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Mouse capture held by the clicked control has to be released before the caption message is
    ''' sent, or Windows will not start the window move.
    ''' </summary>
    <DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

End Class
