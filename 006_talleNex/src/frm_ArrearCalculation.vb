' Holds the shared state for the arrear calculation form: Win32 window-drag declarations, status
' flags, lookup DataTables, and the row, ID and date-range fields that the rest of the class reads
' and writes.
Imports CustomGridView.CustomGridView

Partial Public Class frm_ArrearCalculation

#Region "Defult value set"


    ''' <summary>
    ''' Calling ReleaseCapture and then sending WM_NCLBUTTONDOWN with HT_CAPTION to a window handle
    ''' makes Windows treat a mouse press as a press on the title bar, so the window follows the
    ''' drag.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    Private strDbType As String
    Private strFrmTag As String
    Private Filter As String
    Private strFieldNm As String
    Private blnLoad As Boolean
    Private blnSort As Boolean
    Private blnIncrement As Boolean
    Private blnSizeChange As Boolean
    Private blnNew As Boolean

    ''' <summary>
    ''' Each DataTable field is Nothing until assigned, so code that reads one must run after it is
    ''' filled.
    ''' </summary>
    Private Dt_AlwHead As DataTable
    Private Dt_company As DataTable
    Private dt_Branch As DataTable
    Private Dt_employee As DataTable
    Private Dt_ShiftMst As DataTable
    Private dt_department As DataTable
    Private Dt_Designation As DataTable
    Private Dt_EmpGroup As DataTable
    Private Dt_ShiftGroup As DataTable
    Private Dt_Grade As DataTable
    Private Dt_EmpList As DataTable
    Private Dt_AllAlwDed As DataTable
    Private Dt_Alw_Detail_Emp As DataTable
    Private Dt_ArrearMaster As DataTable

    Private intRow As Integer
    Private intrec As Integer
    Private intRowCheck As Integer
    Private intEmpID As Integer
    Private intArrear_ID As Integer
    ''' <summary>
    ''' These DateTime fields hold DateTime.MinValue, not Nothing, before assignment.
    ''' </summary>
    Private Min_date As DateTime
    Private Max_date As DateTime
    Private dt_Startval As DateTime
    Private dt_Endval As DateTime
    Private strEmpId As String
    Private TxtBox As TextBox

#End Region

End Class
