' Declares a report form's controls, its form-level working fields, the cleanup of its designer
' component container and two user32 imports for moving the window. Controls are WithEvents
' fields, so any method of this partial class can handle their events through a Handles clause.
' Plain Dim fields are private to the class and start at their type defaults: Nothing for strings
' and the checkbox, False for Booleans, 0 for integers and DateTime.MinValue for dates.
Imports System.Data.OleDb
Imports System.Drawing.Color
Imports System.Text
Imports CustomGridView
Imports System.Windows.Forms.DataVisualization.Charting
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Runtime.InteropServices
Imports System.Runtime


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ReportLeftJoin

    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Form release its window handle and child controls even
        ' if disposing the component container throws.
        Try
            ' The container is disposed only on the explicit Dispose path, because when disposing
            ' is False the call comes from finalization and other managed objects may already be
            ' gone; it also stays Nothing when the form owns no designer components.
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
    ''' WithEvents turns each field into a property, so assigning a new control to it detaches
    ''' Handles-bound handlers from the old instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents dgv_Shift As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents Pnl_Company As System.Windows.Forms.Panel
    Friend WithEvents Chk_PrintOptionComp As System.Windows.Forms.CheckBox
    Friend WithEvents btn_ClearShift As System.Windows.Forms.Button
    Friend WithEvents txt_SearchShift As CustomTextBox.CustomTextBox
    Friend WithEvents ddl_FilterBy As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_FilterBy As System.Windows.Forms.Label
    Friend WithEvents dtp_From As CustomDateTimePicker
    Friend WithEvents Lbl_DateTill As System.Windows.Forms.Label
    Friend WithEvents dtp_Till As CustomDateTimePicker
    Friend WithEvents Lbl_FromDate As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents rbtn_Left As System.Windows.Forms.RadioButton
    Friend WithEvents ddl_GroupBy As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_GroupBy As System.Windows.Forms.Label
    Friend WithEvents Rectangle_1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Line_Rect1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Lbl_Rect1 As System.Windows.Forms.Label
    Friend WithEvents ddl_Branch As CustomComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbtn_Join As System.Windows.Forms.RadioButton
    Friend WithEvents chk_AllEmp As System.Windows.Forms.CheckBox
    Friend WithEvents lblNoOfEmp As System.Windows.Forms.Label
    Friend WithEvents rbtn_withwithoutimg As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_empnoimage As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_empimage As System.Windows.Forms.RadioButton
    Friend WithEvents rb_WorkingEmpRpt As System.Windows.Forms.RadioButton
    Friend WithEvents rb_LeftEmpRpt As System.Windows.Forms.RadioButton
    Friend WithEvents rb_DeptWiseCount As System.Windows.Forms.RadioButton
    Friend WithEvents rb_CompWiseCount As System.Windows.Forms.RadioButton
    Friend WithEvents tp_EmpGrp As System.Windows.Forms.TabPage
    Friend WithEvents tp_PayGrp As System.Windows.Forms.TabPage
    Friend WithEvents dgv_EmpGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents dgv_PayGrp As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents lbl_SearchEmpGrp As System.Windows.Forms.Label
    Friend WithEvents btn_ClearEmpGrp As System.Windows.Forms.Button
    Friend WithEvents txt_SearchEmpGrp As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_SearchPayGrp As System.Windows.Forms.Label
    Friend WithEvents txt_SearchPayGrp As CustomTextBox.CustomTextBox
    Friend WithEvents btn_ClearPayGrp As System.Windows.Forms.Button
    Friend WithEvents chk_AllPayGrp As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AllEmpGrp As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AllTabs As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' One Dim with a trailing As gives that type to every name in the list, so all three of these
    ''' are String.
    ''' </summary>
    Dim strCallType, strHeaderName, strSql As String
    Dim blnLoad, blnAllChecked, blnCheckAll, blnSort, blnDtp_To As Boolean
    Dim Caller As Integer
    Dim vCurCelId, intRow, intRec, intRowCheck, intBranchID As Integer
    Dim strEmployeeList, strFieldNm, strSubHeader, strFld As String
    Dim strDevID, strEmpID As String
    Dim Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, ParameterCompNm, ParameterCompAddress As String
    ''' <summary>
    ''' Until code assigns them, these hold DateTime.MinValue, so an early range comparison sees the
    ''' year 1 rather than an empty value.
    ''' </summary>
    Dim dt_Startval, dt_Endval, Min_Date, Max_Date As DateTime
    Dim HeaderCheckBox As CheckBox              ' Represents the CheckBox column
    Dim strDbType As String
#Region "Form Movable"
    ''' <summary>
    ''' The SendMessageA alias binds the ANSI entry point, and wParam and lParam are passed as
    ''' 32-bit Integers.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    ''' <summary>
    ''' Calling ReleaseCapture and then sending WM_NCLBUTTONDOWN with HT_CAPTION to the form's
    ''' handle makes Windows treat a mouse press on the client area as a press on the title bar,
    ''' which starts a native window drag.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
#End Region

End Class
