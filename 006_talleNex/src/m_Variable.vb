' Holds the application's shared state as public module fields: database connection and server
' settings, licence status and file names, screen and feature flags, machine identification
' strings, and two small enums for captions and messages. The module has no methods, so every
' field is assigned and read by code outside it. Most fields start at their type defaults, and
' only a few are given initial values here.
Imports System.Data.OleDb
Imports System.Data.SqlClient


Imports clsDBConnect
Imports System.Data
Imports talleNex.modError


''' <summary>
''' Members of a VB module are implicitly Shared, so each public field has one copy and can be used
''' by name anywhere in the project.
''' </summary>
Module m_Variable
    Public G_ConString As String
    Public G_strAppMode As String
    Public G_ConMigrate As String
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so length checks and comparisons work before
    ''' it is assigned.
    ''' </summary>
    Public G_strDbServer As String = String.Empty
    Public G_TempVariableString As String
    Public G_Date As DateTime
    Public G_strAuthMode As String
    Public G_strInstanceNm As String
    Public G_strServerNm As String
    Public G_strDbUserNm As String
    Public G_strDbPassword As String
    Public G_strDatabaseNm As String
    Public strOracle_Port As String
    Public G_strDbPath As String
    Public G_blnInstance As Boolean
    Public G_AplPath As String
    Public gstrNoDevice As String
    Public strLicWinFilNm As String = "SymdSysSyW.txt"
    Public strLicWinPrevFilNm As String = "SymdSysSyW.ini"
    Public strWindowPath As String
    Public strWindowPrevPath As String
    Public strRegPathG As String
    Public strAppTag As String
    Public strLoginUser_Name As String
    Public strstaticTable As String
    Public dt_CurrentMonth As DateTime

    Public blnValidLic As Boolean  'is the Licencekey is vailid
    Public blnActiveLic As Boolean  'is the Licencekey is active
    Public dtValidity As Date      'Validity
    Public intDaysLeft As Integer  'No of days left fro validity
    Public strProdSerial As String 'Serail Nuber
    Public strVersion As String    'Product Version
    Public strLicType As String    'Lincence Type
    Public blnWizardOn As Boolean  'Wizard to be shown

    Public blnHome As Boolean
    Public blnAttProcess As Boolean
    Public blnDownload As Boolean
    Public blnEmpWisePunch As Boolean
    Public blnDateWisePunch As Boolean
    Public blnEmpMaster As Boolean
    Public blnGroup As Boolean
    Public bln_GrpTranGlobal As Boolean
    Public bln_perquisites As Boolean
    Public blnSalProcess As Boolean
    ''' <summary>
    ''' Starts at -1 rather than the Integer default of 0, so an unset user ID is distinguishable
    ''' from an ID of 0.
    ''' </summary>
    Public intGlobalUserID As Integer = -1
    Public intCurRelease_Id As Integer
    Public intValid_Machine As Integer
    Public intValid_Emp As Integer

    ''' <summary>
    ''' These three database-kind flags are independent Booleans, and nothing here stops more than
    ''' one from being True.
    ''' </summary>
    Public blnSqlServer As Boolean
    Public blnOracle As Boolean
    Public blnAccess As Boolean
    ''' <summary>
    ''' Created with New when the module initializes, so it is not Nothing until reassigned; it
    ''' starts with no columns or rows.
    ''' </summary>
    Public dt_AllowedMaster As New DataTable


    ''' <summary>
    ''' Members are numbered from 0, so Save through Close match MessageBoxMessage's values 0 to 3,
    ''' and Require is 4.
    ''' </summary>
    Public Enum Caption
        Save
        Update
        Delete
        Close
        Require
    End Enum
    Public Enum MessageBoxMessage
        Save
        Update
        Delete
        Close
    End Enum
    Public intval As Integer
    Public intval2 As Integer
    Public strGlobalDbName As String = "talleNex"
    Public cirOrec As Integer

    ' The licence server's connection string is a setting (App.config).
    Public strLicConString As String = My.Settings.strLicConString

    Public int_TranIdGlobal As Integer

    ''' <summary>
    ''' All disable flags start False.
    ''' </summary>
    Public blnDeviceDisable As Boolean
    Public blnDailyRptDisable As Boolean
    Public blnLevEntryDisable As Boolean
    Public blnSalProcesDisable As Boolean
    Public blnManulPunchDisable As Boolean
    Public blnEmpMstDisable As Boolean
    Public blnHelpDisable As Boolean
    Public blnMasterCreationDisable As Boolean
    Public strBtnName As String
    Public strAutoReportStat As String
    Public blnDbAppled As Boolean

    ''' <summary>
    ''' Declared without New, so it stays Nothing until assigned.
    ''' </summary>
    Public Ds_salary As DataSet
    Public strDbtype As String
    Public strLicCate As String

    Public strQueryAnalyzerPassword As String = "<QUERY_ANALYZER_PASSWORD>"
    Public strSysName As String
    Public strOSName As String
    Public strOSVersion As String
    Public strProcessorSerial As String
    Public strMACSerial As String
    Public strMBSerial As String
    Public strHDSerial As String
    Public strTotMemory As String
    Public strAppVersion As String

    Public blnIsAttendance As Boolean
    Public blnIsPayroll As Boolean
    Public blnIsAccessCtrl As Boolean

   
End Module
