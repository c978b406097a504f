' Holds the instance state of an employee master window: group-box controls, a dataset and
' business object, integer identities for the many lookups an employee record links to, mode
' flags, and date and leave figures. Being instance fields, they keep their values across the
' form's event handlers for the form's lifetime. Two user32 imports, with their message and
' hit-test constants, let the form send itself a caption click so the user can drag the window.
Imports System
Imports BCLWorkforce
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Net.Sockets
Imports System.Security
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Image
Imports System.Exception
Imports Microsoft.Office.Interop
Imports System.Math
Imports System.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so handler methods can attach to these group boxes' events through
    ''' Handles clauses.
    ''' </summary>
    Private WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Private WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Private WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Private WithEvents GroupBox6 As System.Windows.Forms.GroupBox

    Dim objDataSet As DataSet
    Dim objEmp As BCLCommonMaster
    Dim strCallType As String
    Dim intMaxEmpId, intPayGrpId, intCompId As Integer
    Dim intBonId As Integer
    Dim intOtId As Integer
    Dim intBranchId, intDepartmentId, intDesignationId, intGradeId As Integer
    Dim i, i1, intQ_ID, vCurrRow, intRowCount, intSno, intLeaveId As Integer
    Dim intCategoryId As Integer ' for category
    Dim intReligion_Id, intSocStatus_Id, intBloodGrp_Id, intNationality_Id As Integer ' for Categroy ID 
    Dim intCountryId_Res, intStateId_Res, intCityId_Res As Integer ' for Indentity ID of resdential Counytry,State,City
    Dim intCountryId_Per, intStateId_Per, intCityId_Per As Integer ' for Indentity ID of Permanent  Counytry,State,City
    Dim intRosterID, intHolidayGroup, intLeaveGroup As Integer
    Dim intShiftGroup, intShiftID As Integer
    ''' <summary>
    ''' Boolean fields start as False, so a newly created form is in neither new nor edit mode until
    ''' a handler sets one.
    ''' </summary>
    Dim blnFormLoad, blnPgrp, blnNew, blnPf, blnEsic, blnBon, blnOt, blnEdit As Boolean
    Dim blnDataLoad As Boolean
    Dim blnNewQualification, blnNewExpreience As Boolean
    Dim blnEditQualification, blnEditExpreience, blnEditLeaveBalance, blnChangeMobEmail As Boolean
    Dim TxtBox As System.Windows.Forms.TextBox
    Dim TxtComboBox As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Unassigned DateTime fields hold DateTime.MinValue, so reading them before they are set gives
    ''' that value rather than failing.
    ''' </summary>
    Private Date_Start, Date_End As DateTime


    Dim DsAlw, DsDed As DataSet
    Dim DtAlw, DtDed As DataTable

    Private strFile As String
    Private strEmployeeName As String
    Private picinf As FileInfo

    Dim strDatabaseType As String
    Dim strPrevShiftGrp, strDevAdmin As String
    Dim strShowMessage As String
    Dim intFormID, intDef_ShiftGrp, intDef_BloodGrp, intDef_Nationality, intDef_Religion, intDef_SocialStatus, intDef_Holiday As Integer
    Dim intBankId As Integer
    Dim dtRosterStart, dtRosterTill As DateTime
    Dim date_MinStart As DateTime

    ''' <summary>
    ''' These are Decimal despite the int prefix, so opening and balance leave can hold fractional
    ''' amounts such as 1.5 days.
    ''' </summary>
    Private intOpening, intBalanceLeave As Decimal
    Private decPreAlwd, decAlreadyAvld As Decimal
    Private decTaken As Decimal
    Dim strFile_Pf_Kyc As String
    Private dtPFStart, dtEsiStart As DateTime
    Private dtPFValidUpto, dtEsiValidUpto As DateTime

    ''' <summary>
    ''' 0xA1 is the non-client left-button-down message; sending it with HT_CAPTION (2) as wParam
    ''' makes Windows treat the press as a grab of the title bar and start moving the window.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    <System.Runtime.InteropServices.DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    ''' <summary>
    ''' ReleaseCapture is called before SendMessage so the clicked control gives up the mouse
    ''' capture and the simulated caption press can take over the drag.
    ''' </summary>
    <System.Runtime.InteropServices.DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

End Class
