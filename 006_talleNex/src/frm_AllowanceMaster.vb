' Partial Windows Form class for an allowance master screen. It declares the screen's controls
' (custom combo boxes and text boxes, labels, a grid, buttons, an error provider) and the private
' state the rest of the class works with. It also declares a Win32 pair that lets a borderless
' form be dragged: calling ReleaseCapture and then SendMessage with WM_NCLBUTTONDOWN and
' HT_CAPTION makes Windows treat a mouse press as a press on the title bar.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_AllowanceMaster
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is released only when disposing is True, meaning an explicit Dispose call
        ' rather than finalization, when managed objects must not be touched; it stays Nothing if
        ' the designer added no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths so the base form always frees its window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers attach with Handles clauses, and Friend access makes the
    ''' controls reachable from elsewhere in the assembly.
    ''' </summary>
    Friend WithEvents pnl_Header As System.Windows.Forms.Panel
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    ''' <summary>
    ''' Shows an error icon and tooltip beside an individual control instead of a message box.
    ''' </summary>
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ddl_Cal_Mon As CustomComboBox
    Friend WithEvents lbl_Cal_Mon As System.Windows.Forms.Label
    Friend WithEvents txt_printname As CustomTextBox.CustomTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ddl_formula As CustomComboBox
    Friend WithEvents lbl_formula As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ddl_Payment_Mode As CustomComboBox
    Friend WithEvents ddl_Grat As CustomComboBox
    Friend WithEvents ddl_Bonus As CustomComboBox
    Friend WithEvents ddl_Tax As CustomComboBox
    Friend WithEvents ddl_ESI As CustomComboBox
    Friend WithEvents ddl_PF As CustomComboBox
    Friend WithEvents ddl_Tds As CustomComboBox
    Friend WithEvents ddl_Calc_Type As CustomComboBox
    Friend WithEvents ddl_Calc_Mode As CustomComboBox
    Friend WithEvents txt_Allowance_name As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_Payment_Mode As System.Windows.Forms.Label
    Friend WithEvents lbl_Grat As System.Windows.Forms.Label
    Friend WithEvents lbl_Bonus As System.Windows.Forms.Label
    Friend WithEvents lbl_Tax As System.Windows.Forms.Label
    Friend WithEvents lbl_ESI As System.Windows.Forms.Label
    Friend WithEvents lbl_PF As System.Windows.Forms.Label
    Friend WithEvents lbl_Tds As System.Windows.Forms.Label
    Friend WithEvents lbl_Calc_Type As System.Windows.Forms.Label
    Friend WithEvents lbl_Calc_Mode As System.Windows.Forms.Label
    Friend WithEvents lbl_Allowance_name As System.Windows.Forms.Label
    Friend WithEvents txt_remarks As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_remarks As System.Windows.Forms.Label
    Friend WithEvents chk_isactive As System.Windows.Forms.CheckBox
    Friend WithEvents btn_SelectAllowance As System.Windows.Forms.Button
    Friend WithEvents txt_PrtSeq As CustomTextBox.CustomTextBox
    Friend WithEvents ddl_Round_Off As CustomComboBox
    Friend WithEvents ddl_Show_Ctc As CustomComboBox
    Friend WithEvents pnl_Formula As System.Windows.Forms.Panel
    Friend WithEvents dgv_Allowance As CustomGridView.CustomGridView.CustomGridView
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents txt_Payrate As CustomTextBox.CustomTextBox
    Friend WithEvents txt_value As CustomTextBox.CustomTextBox
    Friend WithEvents lbl_PrintSeq As System.Windows.Forms.Label
    Friend WithEvents lbl_Round_Off As System.Windows.Forms.Label
    Friend WithEvents lbl_Show_Ctc As System.Windows.Forms.Label
    Friend WithEvents lbl_Payrate As System.Windows.Forms.Label
    Friend WithEvents lbl_value As System.Windows.Forms.Label
    Friend WithEvents ddl_IsEncashable As CustomComboBox
    Friend WithEvents lb_IsEncashable As System.Windows.Forms.Label
    Friend WithEvents ddl_ShowInPayscale As CustomComboBox
    Friend WithEvents LblPayScale As System.Windows.Forms.Label

    ''' <summary>
    ''' Per-instance state for the screen; every String field starts as Nothing and every Integer
    ''' starts at 0 until assigned.
    ''' </summary>
    Private strCallType As String
    Private strFormHeader As String
    Private strNewText As String
    Private strFormTag As String
    Private strTag As String
    Private intMasterId As Integer
    Private intUserID As Integer
    Private intApplied As Integer
    Private intAllowanceId As Integer
    Dim i As Integer

    Dim strDatabaseType As String
    ''' <summary>
    ''' A single Dim declares all four flags as Boolean, and each one starts as False.
    ''' </summary>
    Dim blnLoad, blnNew, blnEdit, blnVisible As Boolean
    Dim blnFill As Boolean
    Dim blnApplyChange As Boolean
    Dim blnOk As Boolean
    Dim objDataset As DataSet
    Dim objAllowDataset As DataSet
    Dim intFormulaSlabId As Int32
    Dim strSlabName As String

    Dim formulaID As String
    Dim strFormulaId2 As String
    Dim strQuery As String
    Dim strAllDed As String

    ''' <summary>
    ''' The Declare statement binds to the ANSI entry point SendMessageA, and every argument is
    ''' passed as a plain Integer, which is enough for messages whose parameters are small codes.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' Releasing mouse capture first matters: otherwise the control holding capture keeps receiving
    ''' the mouse and the caption press does not start a window drag.
    ''' </summary>
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    ''' <summary>
    ''' &amp;HA1 (161) is the Win32 message for a left button press in the non-client area, and
    ''' HT_CAPTION (2) is the hit-test code for the caption bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
End Class
