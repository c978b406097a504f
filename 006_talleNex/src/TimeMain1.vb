' Holds the form's disposal logic and the form-level state that the rest of this partial class
' works with. That state covers data tables, version and license strings, organization and contact
' details, machine identifiers and navigation image indices. Each field is declared with Dim at
' class level, so it is private to the form instance and keeps its value between calls. Any method
' of the class can read what another method left there.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Management
Imports System.ServiceProcess
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports DBase
Imports System.Security
Imports System.Security.Cryptography
Imports BCL.Workforce

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TimeMain1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form's Dispose still runs if disposing the
        ' container throws, so window resources are released.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True), and the
            ' null check skips a container that was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim blnLoad, blnShow As Boolean
    Dim blnWindowStatus As Boolean
    ''' <summary>
    ''' These tables are created with the form, so they are never Nothing when a method first uses
    ''' them.
    ''' </summary>
    Dim Dt_ReleaseInfo As New DataTable
    Dim Dt_GetMenuPermission As New DataTable
    Dim dtCalcMonth As New DataTable
    '------------------------Version Information----------------------
    Dim strMaxRelVersion As String
    Dim strTittle As String
    Dim strContentText As String
    Dim strVTag As String
    Dim strBackupPath As String
    '----------------------------------------------------------------
    Dim strEdition, strSerial, strKey As String
    Dim strOrg As String
    Dim strOrgEmail As String
    Dim strOrgPhone As String
    Dim strOrgAdd1 As String
    Dim strOrgAdd2 As String
    Dim strOrgCountry As String
    Dim strOrgState As String
    Dim strOrgCity As String
    Dim strOrgPin As String
    ''' <summary>
    ''' Every variable on a shared Dim line gets type String, and each starts as Nothing until
    ''' assigned.
    ''' </summary>
    Dim strSysName, strOSName, strOSVersion, strProcessorSerial, strMACSerial, strMBSerial, strHDSerial, strTotMemory As String
    Dim strContName, strContEmail, strContMobile As String
    Dim strSql As String

    Dim strLicpath As String
    Dim strActStatus As String
    Dim strValidStatus As String
    Dim strWinActStatus As String
    Dim strWinValidStatus As String
    Dim strDbActStatus As String
    Dim strDbValidStatus As String
    Dim strConModeStatus As String
    Dim strWinConModeStatus As String
    Dim strDbConModeStatus As String
    Dim strSplitServerData() As String
    Dim strSplitClientData() As String
    Dim intIndex As Integer
    Dim intMaxRelease_Id As Integer
    ''' <summary>
    ''' One MyProgress instance is created with the form and lives as long as it does.
    ''' </summary>
    Dim df As New MyProgress
    ''' <summary>
    ''' Code that reads this before any assignment sees "Projects".
    ''' </summary>
    Dim strActiveScreen As String = "Projects"
    Public Sub New()
        InitializeComponent()
    End Sub
    Dim strAppTitle As String

#Region "Navigation Button Style"
    ' Create some constants to make the code more readable
    Private imgCurrentNavImage As Image
    ''' <summary>
    ''' The distinct values 0 to 2 name three navigation image states and stand in for bare numbers.
    ''' </summary>
    Private Const ImageSelected As Integer = 0
    Private Const ImageUnselected As Integer = 1
    Private Const ImageHighlighted As Integer = 2
#End Region

    Dim strSplitData() As String

    Dim Test As String
    Dim strLic As String
    ''' <summary>
    ''' Until they are assigned, these Date fields hold Date.MinValue rather than Nothing.
    ''' </summary>
    Dim dtActivation, dtValid, stSurrDt As Date
    Dim Ds_SerialInfo As DataSet
    Dim intActCnt As Integer

End Class
