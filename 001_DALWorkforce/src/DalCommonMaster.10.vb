' Runs one attendance, leave, payroll or permission query per call and returns its rows as a
' DataSet. The shared strMasterTag value chooses the query and strDbType chooses the database
' dialect. For SQL Server the method runs stored procedures. For Access it either builds Jet SQL
' text or hands off to helper methods that return their own DataSet. For any other type it calls
' Oracle procedures and reads the result through a RefCursor output. QuoteAccessTableName brackets
' the table names that some Access queries join to, and Option Strict Off lets Val's Double
' results go into Integer variables without casts.
Option Strict Off
Imports System.Data.SqlClient
Imports System.Data
Imports System.Data.OleDb
Imports System.Math
Imports Oracle.DataAccess.Client

Partial Public Class DalCommonMaster
    Inherits DALBase

    ''' <summary>
    ''' The arguments mean different things for different tags. strEmpId may be an employee id, an
    ''' XML document, a permission tag type, a leave record id or an Access table name. intRepType
    ''' may be a report type, a user id, an employee id, a leave id or a rule. Read the branch for a
    ''' tag before changing any caller. strMasterTag must be set before the call, because the
    ''' branches call ToUpper on it; a Nothing there throws and is rewrapped by the Catch. Branches
    ''' that add parameters set SQL first, then call InitializeCommand, then add the parameters.
    ''' </summary>
    Public Function Execute_StoredProcedure(ByVal strEmpId As String, ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal intRepType As Integer = 0, Optional ByVal strDbType As String = "SQL", Optional ByVal intOpt1 As Integer = 0, Optional ByVal strOpt2 As String = "") As DataSet
        Try
            ' FillDataSet fills this instance at the end, unless an Access path replaces it with a
            ' helper's DataSet and returns early.
            Dim ds As New DataSet

            Dim intEmpId As Integer
            Dim intEmpId1 As Integer
            Dim intEmpId2 As Integer
            Dim strStart As String
            Dim strEnd As String
            Dim intMonth As Integer
            Dim intYear As Integer
            Dim strStartTran As String
            Dim start_date As String
            Dim actual_date As String
            Dim inaStart As String
            Dim inaEnd As String

            ' CHECK_EXISTDATA compares punch timestamps exactly, so its dates are passed through
            ' as given. For every other tag, dt_End is moved 23 hours 59 minutes forward so that a
            ' range covers its last day. An end at 00:00 becomes 23:59:00 of the same day, while
            ' an end already at 10:00 becomes 09:59 of the next day. The zero additions leave
            ' dt_Start as it was, including any time of day it already carries.
            If strMasterTag.ToUpper <> "CHECK_EXISTDATA" Then
                dt_Start = CDate(dt_Start).AddHours(0)
                dt_Start = CDate(dt_Start).AddMinutes(0)
                dt_Start = CDate(dt_Start).AddSeconds(0)
                dt_End = CDate(dt_End).AddHours(23)
                dt_End = CDate(dt_End).AddMinutes(59)
                dt_End = CDate(dt_End).AddSeconds(0)
            End If
            ' The dialect test ignores case: "SQL" and "ACCESS" pick their branches, and any other
            ' value falls through to the Oracle branch. SqlClient binds the named @ parameters by
            ' name, so in this branch the AddParameter calls do not have to follow the order of
            ' the names in the exec text.
            If strDbType.ToUpper = "SQL" Then
                ' Both attendance-processing tags send the same three parameters; only the
                ' procedure named in the exec text differs.
                If strMasterTag.ToUpper = "ATTENDANCE_PROCESS_ALL" Or strMasterTag.ToUpper = "ATTENDANCE_PROCESS" Then
                    If strMasterTag.ToUpper = "ATTENDANCE_PROCESS_ALL" Then
                        SQL = "exec Attendance_Process_All @dt_Start,@dt_End,@strEmpId"
                    ElseIf strMasterTag.ToUpper = "ATTENDANCE_PROCESS" Then
                        SQL = "exec Attendance_Process  @dt_Start,@dt_End,@strEmpId"
                    End If
                    InitializeCommand(strDbType)
                    ' strEmpId is passed through as text of up to 8000 characters, in whatever
                    ' form the caller built it.
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                ElseIf strMasterTag.ToUpper = "EMPPUNCHDTL" Then
                    ' Val reads the leading number of the text, and Option Strict Off converts its
                    ' Double to Integer with banker's rounding. So "12abc" gives 12, "12.5" gives
                    ' 12, and text that does not start with a number gives 0. The procedure then
                    ' receives employee id 0.
                    intEmpId = Val(strEmpId)
                    SQL = "exec Attendance_Log @dt_Start,@dt_End,@intEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@intEmpId", SqlDbType.Int, 32, intEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                ElseIf strMasterTag.ToUpper = "RAWPUNCH" Then
                    intEmpId1 = Val(strEmpId)
                    SQL = "exec Attendance_RawPunch @dt_Start,@dt_End,@intEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@intEmpId", SqlDbType.Int, 32, intEmpId1)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                ElseIf strMasterTag.ToUpper = "PUNCH_DAILY" Then
                    ' Unlike the neighbouring tags, intRepType goes first here, so the daily log
                    ' procedure receives the report type together with the range and the employee
                    ' text.
                    SQL = "exec Attendance_Log_Daily @intRepType,@dt_Start,@dt_End,@strEmpId "
                    InitializeCommand(strDbType)
                    AddParameter("@intRepType", SqlDbType.Int, 32, intRepType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                ElseIf strMasterTag.ToUpper = "GET_EMPWORKING" Then
                    ' Only the month and year of dt_Start reach the procedure, so the day and the
                    ' whole of dt_End make no difference to this tag.
                    intMonth = dt_Start.Month
                    intYear = dt_Start.Year
                    SQL = "exec Get_Emp_emp_working_tra @intMonth,@intYear, @strEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@intMonth", SqlDbType.Int, 32, intMonth)
                    AddParameter("@intYear", SqlDbType.Int, 32, intYear)
                ElseIf strMasterTag.ToUpper = "EMP_SALARY_PROCESS" Then
                    ' The salary process receives just the employees and dt_Start; the normalised
                    ' dt_End is not passed.
                    SQL = "exec sp_emp_salary_process @strEmpId,@dt_Start"
                    InitializeCommand(strDbType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                ElseIf strMasterTag.ToUpper = "EMPWISE_ATT_PA" Then
                    intEmpId2 = Val(strEmpId)
                    SQL = "exec SP_EmpWise_Att @dt_Start,@dt_End,@intEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@intEmpId", SqlDbType.Int, 32, intEmpId2)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                ElseIf strMasterTag.ToUpper = "DATE_WISE_PA" Then
                    ' The XML-typed parameter requires strEmpId to be a well-formed XML document,
                    ' because SQL Server rejects text that does not parse as XML. The same holds
                    ' for each branch below that passes strEmpId as SqlDbType.Xml.
                    SQL = "exec SP_DateWise_Att @dt_Start,@intEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@intEmpId", SqlDbType.Xml, 0, strEmpId)

                ElseIf strMasterTag.ToUpper = "EMPWISE_ATT_PA_ADD" Or strMasterTag.ToUpper = "DATEWISE_ATT_PA_ADD" Then
                    ' Two tags share this call, so the procedure cannot tell them apart; it
                    ' receives strEmpId and nothing else.
                    SQL = "exec SP_EmpWise_Att_Add @intEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@intEmpId", SqlDbType.NVarChar, 2, strEmpId)
                ElseIf strMasterTag.ToUpper = "EMP_DATE_WISE_PA" Then
                    SQL = "exec SP_Attendance_Matrix @dt_Start,@dt_End,@intEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@intEmpId", SqlDbType.Xml, 0, strEmpId)
                ElseIf strMasterTag.ToUpper = "EMP_DATE_ATT_PA_ADD" Then
                    SQL = "exec SP_Attendance_Matrix_Add @dt_Start,@dt_End,@intEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@intEmpId", SqlDbType.NVarChar, 100, strEmpId)
                ElseIf strMasterTag.ToUpper = "EMP_MONTHLY_ATT" Then
                    SQL = "exec SP_AttMonthly_Summary @dt_Start,@intEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@intEmpId", SqlDbType.Xml, 0, strEmpId)
                ElseIf strMasterTag.ToUpper = "EMP_MONTHLY_ATT_ADD" Then
                    ' The ADD and DEL tags call the same procedure. The first sends no arguments;
                    ' the second sends intRepType as @RepType.
                    SQL = "exec SP_AttMonthly_Summary_Add"
                    InitializeCommand(strDbType)
                ElseIf strMasterTag.ToUpper = "EMP_MONTHLY_ATT_DEL" Then
                    SQL = "exec SP_AttMonthly_Summary_Add @RepType"
                    InitializeCommand(strDbType)
                    AddParameter("@RepType", SqlDbType.Int, 32, intRepType)
                ElseIf strMasterTag.ToUpper = "EMP_PAYSCALE" Then
                    ' Here intRepType carries the user id, not a report type.
                    SQL = "exec [MySp_Payscale_Sal_Matrix] @xmlemp_id,@dt_Start,@userid"
                    InitializeCommand(strDbType)
                    AddParameter("@xmlemp_id", SqlDbType.Xml, 0, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@userid", SqlDbType.Int, 32, intRepType)

                ElseIf strMasterTag.ToUpper = "ATT_PENALTY_REPOT" Then
                    SQL = "exec MySP_MonthlyMatrixWorkPenalty @dt_Start,@dt_end,@strEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@strEmpId", SqlDbType.Xml, 0, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_end", SqlDbType.DateTime, 16, dt_End)

                ElseIf strMasterTag.ToUpper = "MONTH_CHANGE_PROCESS" Then
                    SQL = "exec Insert_All_AttendanceMaster @dt_Start,@xmlemp_id"
                    InitializeCommand(strDbType)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@xmlemp_id", SqlDbType.Xml, 0, strEmpId)

                ElseIf strMasterTag.ToUpper = "EMPPUNCH" Then
                    ' intCurrent_User is read from the instance, not from the arguments, so it
                    ' must hold the current user before this tag runs.
                    SQL = "exec Filter_Employee_Punch  @intRepType,@dt_Start,@dt_End,@intCurrent_User"
                    InitializeCommand(strDbType)
                    AddParameter("@intRepType", SqlDbType.Int, 32, intRepType)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@intCurrent_User", SqlDbType.Int, 32, intCurrent_User)
                ElseIf strMasterTag.ToUpper = "ROSTER_DETAILS" Then
                    ' Report types 1 and 2 call the weekly-or-daily procedure with the master id
                    ' and the report type. Any other value calls the monthly procedure with the
                    ' master id alone. The master id comes from Val(strEmpId), so non-numeric text
                    ' becomes 0.
                    If intRepType = 1 Or intRepType = 2 Then
                        SQL = "exec sp_TmpGetWeeklyorDailyRosterDetails @intMasterId ,@intRepType"
                    Else
                        SQL = "exec [sp_GetMonthlyRosterDetails] @intMasterId"
                    End If
                    InitializeCommand(strDbType)
                    AddParameter("@intMasterId", SqlDbType.Int, 32, Val(strEmpId))
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@intRepType", SqlDbType.Int, 32, intRepType)
                ElseIf strMasterTag.ToUpper = "ATTENDANCE_PROCESS_DAILY" Then
                    SQL = "exec Attendance_Process_Daily  @dt_Start,@dt_End,@strEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then
                    ' For permissions, intRepType is the user id and strEmpId is the tag type
                    ' whose rows are wanted.
                    SQL = "exec spp_FillPermissionOnEditMode @userid,@Tag_type"
                    InitializeCommand(strDbType)
                    AddParameter("@userid", SqlDbType.Int, 32, intRepType)
                    AddParameter("@Tag_type", SqlDbType.VarChar, 8000, strEmpId)
                ElseIf strMasterTag.ToUpper = "EMP_INFO" Then
                    SQL = "exec SP_GetEmployee_Info @strEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 100, strEmpId)
                ElseIf strMasterTag.ToUpper = "EMP_EARNING" Or strMasterTag.ToUpper = "EMP_DEDUCTION" Then
                    ' Both tags run one procedure. The distinction travels in strEmpId as @tag,
                    ' and intRepType carries the employee id.
                    SQL = "exec [sp_Get_Emp_Earning_Deduction] @emp_id,@dt_Start,@tag"
                    InitializeCommand(strDbType)
                    AddParameter("@emp_id", SqlDbType.Int, 32, intRepType)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@tag", SqlDbType.NVarChar, 100, strEmpId)
                ElseIf strMasterTag.ToUpper = "ARREAR_CALC_MNTH" Then
                    SQL = "exec [sp_ValidateArrear] @xmlemp_id,@paid_mnth"
                    InitializeCommand(strDbType)
                    AddParameter("@xmlemp_id", SqlDbType.Xml, 0, strEmpId)
                    AddParameter("@paid_mnth", SqlDbType.DateTime, 16, dt_Start)
                ElseIf strMasterTag.ToUpper = "SAL_INCR" Then
                    ' dt_Start is sent as the applicable month and dt_End as the paid month.
                    ' dt_End has already been moved to 23:59 of its day by the normalisation
                    ' above.
                    SQL = "exec [sp_ValidateIncr] @xmlemp_id,@applicable_mnth,@paid_mnth"
                    InitializeCommand(strDbType)
                    AddParameter("@xmlemp_id", SqlDbType.Xml, 0, strEmpId)
                    AddParameter("@applicable_mnth", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@paid_mnth", SqlDbType.DateTime, 16, dt_End)
                ElseIf strMasterTag.ToUpper = "SALARY_PROCESS_ALL" Then
                    SQL = "exec [sp_salary_process_all] @xmlemp_id,@dt_Start,@userid"
                    InitializeCommand(strDbType)
                    AddParameter("@xmlemp_id", SqlDbType.Xml, 0, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@userid", SqlDbType.Int, 32, intRepType)

                ElseIf strMasterTag.ToUpper() = "MAXIMUM_LEAVE" Then
                    SQL = "exec MaximumLeavevalue @dt_Start,@dt_End,@intEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@intEmpId", SqlDbType.NVarChar, 100, strEmpId)
                ElseIf strMasterTag.ToUpper() = "LEAVEGROUP" Or strMasterTag.ToUpper = "CHECK_EXIST_LEAVEID" Then
                    ' These branches pass the literal "SQL" to InitializeCommand instead of
                    ' strDbType. Control only reaches them when strDbType upper-cases to SQL, so
                    ' the target dialect is the same either way.
                    SQL = "exec sp_ValidateLeaveGrp @strEmpId,@dt_start,@intRepType"
                    InitializeCommand("SQL")
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@intRepType", SqlDbType.Int, 32, intRepType)
                ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                    SQL = "exec SP_AlreadyLeaveFound @strEmpId,@dt_start"
                    InitializeCommand("SQL")
                    AddParameter("@strEmpId", SqlDbType.Xml, 0, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                ElseIf strMasterTag.ToUpper() = "MAX_LEAVEALLOWED" Then
                    ' intRepType is sent as NVarChar, so the leave id reaches the procedure as
                    ' text, for example 7 as "7".
                    SQL = "exec MySp_Maxleaveallowed @intEmpId,@dt_Start,@dt_End,@intLeaveId"
                    InitializeCommand(strDbType)
                    AddParameter("@intEmpId", SqlDbType.NVarChar, 100, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@intLeaveId", SqlDbType.NVarChar, 100, intRepType)
                ElseIf strMasterTag.ToUpper() = "BACKUPEMP_VALIDATION" Then
                    ' For backup validation, strEmpId is the id of the leave record being saved,
                    ' intRepType the applying employee and intOpt1 the proposed backup employee.
                    ' The Access branch further down reads these arguments the same way.
                    SQL = "exec Mysp_Backupempvalidation @intMaxId,@intEmpId,@intbackupempId,@dt_Start,@dt_End"
                    InitializeCommand(strDbType)
                    AddParameter("@intMaxId", SqlDbType.NVarChar, 100, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@intEmpId", SqlDbType.NVarChar, 100, intRepType)
                    AddParameter("@intbackupempId", SqlDbType.NVarChar, 100, intOpt1)
                ElseIf strMasterTag.ToUpper() = "HALFDAYLEAVE_VALIDATION" Then
                    SQL = "exec Mysp_Halfdayleave_validation @intMaxId,@intEmpId,@dt_Start,@dt_End"
                    InitializeCommand(strDbType)
                    AddParameter("@intMaxId", SqlDbType.NVarChar, 100, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@intEmpId", SqlDbType.NVarChar, 100, intRepType)
                ElseIf strMasterTag.ToUpper() = "ISTLALLOCATE" Then
                    ' This is plain query text, not a procedure. It returns one row whose
                    ' CheckTLstatus is the count of team rows of tag type L linking the employee
                    ' to the leader; 0 means no such link.
                    SQL = "select COUNT(*) as CheckTLstatus from tbl_team where emp_id=@intEmpId and App_id=@intTlId and Tag_Type='L'"
                    InitializeCommand(strDbType)
                    AddParameter("@intEmpId", SqlDbType.NVarChar, 100, strEmpId)
                    AddParameter("@intTlId", SqlDbType.NVarChar, 100, intRepType)
                ElseIf strMasterTag.ToUpper() = "MAX_CONTALWD" Then
                    SQL = "exec MySp_Continueleavealwd @intEmpId,@dt_Start,@dt_End,@intLeaveId"
                    InitializeCommand(strDbType)
                    AddParameter("@intEmpId", SqlDbType.NVarChar, 100, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@intLeaveId", SqlDbType.NVarChar, 100, intRepType)
                ElseIf strMasterTag.ToUpper() = "MAXENCASH_INMONTH" Then
                    ' intRepType is passed as the rule and intOpt1 as the leave id, both as text.
                    SQL = "exec MySp_MaxencashInMonth @intEmpId,@dt_Start,@rule,@intLeaveId"
                    InitializeCommand(strDbType)
                    AddParameter("@intEmpId", SqlDbType.NVarChar, 100, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@rule", SqlDbType.NVarChar, 100, intRepType)
                    AddParameter("@intLeaveId", SqlDbType.NVarChar, 100, intOpt1)

                ElseIf strMasterTag.ToUpper() = "COFFAGNSTOT" Then
                    SQL = "exec MySp_CoffAgnstOT @strEmpId,@dt_start,@dt_End,@intRepType"
                    InitializeCommand("SQL")
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@intRepType", SqlDbType.Int, 32, intRepType)
                ElseIf strMasterTag.ToUpper = "LEAVEGRP_ISEXIST" Then
                    SQL = "exec sp_LeaveGrpIsexist @strEmpId,  @intRepType"
                    InitializeCommand(strDbType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@intRepType", SqlDbType.Int, 32, intRepType)
                ElseIf strMasterTag.ToUpper = "EXISTCOFFDATE" Then
                    SQL = "exec sp_CheckExistDate @strEmpId,@dt_start,@dt_End,@intRepType"
                    InitializeCommand("SQL")
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@intRepType", SqlDbType.Int, 32, intRepType)
                ElseIf strMasterTag.ToUpper = "EMPLEAVE" Then
                    SQL = "exec sp_EmpTranLeaveGrp @strEmpId, @dt_start, @intRepType"
                    InitializeCommand(strDbType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@intRepType", SqlDbType.Int, 32, intRepType)
                ElseIf strMasterTag.ToUpper = "MONTHLY_SAL_FLAIR" Then
                    SQL = "exec MySp_SalaryRegFlair @dt_Start,@dt_end,@strEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_end", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@strEmpId", SqlDbType.Xml, 0, strEmpId)
                ElseIf strMasterTag.ToUpper() = "FINDEMP_GRATIA" Then
                    SQL = "exec MySp_Emp_ExGratia @intRepType,@strEmpId "
                    InitializeCommand(strDbType)
                    AddParameter("@intRepType", SqlDbType.Int, 32, intRepType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)

                ElseIf strMasterTag.ToUpper = "CHECK_EXISTDATA" Then
                    ' This is a three-statement batch. Each count goes into a temporary table, and
                    ' the final select cross-joins the two one-row tables. The result is a single
                    ' row with FindStartDate and FindEndDate: the number of punches recorded at
                    ' exactly each timestamp, 0 when there are none.
                    SQL = "select Count(*) as FindStartDate Into #FindStartDate from Tran_DeviceAttRec where Att_PunchRecDate = @dt_Start and Emp_id=@strEmpId select Count(*) as FindEndDate Into #FindEndDate from Tran_DeviceAttRec where Att_PunchRecDate =@dt_End and Emp_id=@strEmpId select a.*,b.* from #FindStartDate a,#FindEndDate b"
                    InitializeCommand(strDbType)
                    ' The dates are sent as text in month/day/year form with seconds, leaving SQL
                    ' Server to convert them when comparing with Att_PunchRecDate. The If operator
                    ' sends an empty string when strEmpId is Nothing.
                    AddParameter("@dt_Start", SqlDbType.VarChar, 30, dt_Start.ToString("MM/dd/yyyy HH:mm:ss"))
                    AddParameter("@dt_End", SqlDbType.VarChar, 30, dt_End.ToString("MM/dd/yyyy HH:mm:ss"))
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, If(strEmpId, ""))
                ElseIf strMasterTag.ToUpper = "GETEMPATT_STATUS" Then
                    SQL = "exec [sp_GetEmpAttStatus] @user_id,@strEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@user_id", SqlDbType.Int, 32, intRepType)
                    AddParameter("@strEmpId", SqlDbType.NVarChar, 100, strEmpId)
                ElseIf strMasterTag.ToUpper = "SPECIALHOLIDAYSAVE" Then
                    ' The two optional arguments strOpt2 and intOpt1 are read by only a few tags;
                    ' this one forwards both along with strEmpId and intRepType.
                    SQL = "exec sp_SpecialHolidayEntry @strEmpId, @intRepType, @strOpt2, @intOpt1 "
                    InitializeCommand(strDbType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, If(strEmpId, ""))
                    AddParameter("@intRepType", SqlDbType.Int, 32, intRepType)
                    AddParameter("@strOpt2", SqlDbType.VarChar, 8000, If(strOpt2, ""))
                    AddParameter("@intOpt1", SqlDbType.Int, 32, intOpt1)
                ElseIf strMasterTag.ToUpper = "DELETESPECIALHOLIDAY" Then
                    SQL = "exec sp_DeleteSpecialHolidayEntry  @strEmpId, @intRepType "
                    InitializeCommand(strDbType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, If(strEmpId, ""))
                    AddParameter("@intRepType", SqlDbType.Int, 32, intRepType)

                End If
            ElseIf strDbType.ToUpper = "ACCESS" Then
                ' Access paths work in one of two ways. Some hand off to a helper and return its
                ' DataSet at once, skipping FillDataSet. The others set SQL and parameters and
                ' then fall through to the shared FillDataSet at the end.
                If strMasterTag.ToUpper = "ATTENDANCE_PROCESS_ALL" Or strMasterTag.ToUpper = "ATTENDANCE_PROCESS" Then
                    If strMasterTag.ToUpper = "ATTENDANCE_PROCESS_ALL" Then
                        ds = Attendance_Process_All(strConstring, strEmpId, dt_Start, dt_End, True, strDbType)
                        Return ds
                    ElseIf strMasterTag.ToUpper = "ATTENDANCE_PROCESS" Then
                        SQL = "exec Attendance_Process  @dt_Start,@dt_End,@strEmpId"
                    End If
                    InitializeCommand(strDbType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                ElseIf strMasterTag.ToUpper = "EMPPUNCHDTL" Then
                    ds = EMPPUNCHDTL_Attendance(strConstring, strEmpId, dt_Start, dt_End, intRepType, strDbType)
                    Return ds

                ElseIf strMasterTag.ToUpper = "PUNCH_DAILY" Then
                    ds = Attendance_Log_Daily_Attendance(strConstring, strEmpId, dt_Start, dt_End, intRepType, strDbType)
                    Return ds

                ElseIf strMasterTag.ToUpper = "GET_EMPWORKING" Then
                    ' The month and year are taken from dt_Start and written into the query text
                    ' as integers, not sent as parameters.
                    intMonth = dt_Start.Month
                    intYear = dt_Start.Year
                    ' Overtime and worked minutes are shown as hours:minutes, so 135 minutes gives
                    ' "2:15" and a null gives "0:00". For ordering, a numeric employee code is
                    ' left-padded with zeros to 49 characters, so "42" sorts as 47 zeros then 42
                    ' and numeric codes sort by value. Other codes sort as trimmed text. The inner
                    ' join to the table named by strEmpId keeps only employees listed in its
                    ' emp_id column.
                    SQL = "select  a.month_date as att_month," _
         & "a.employee_id as emp_id,clng(b.card_no) as card_number," _
         & "iif(isnull(b.employee_code),'',b.employee_code) as [Employee Code]," _
         & "iif(isnull(b.employee_fname),'',trim(b.employee_fname)) & ' ' & iif(isnull(b.employee_lname),'',trim(b.employee_lname)) as [Employee Name]," _
         & "a.tot_absent as total_absent,tot_present as total_present,tot_leave as total_leave," _
         & "tot_holiday as total_holiday,tot_att_days as total_days," _
         & "tot_weeklyoff as total_weeklyoff," _
         & "(iif(isnull(a.tot_ot),0,a.tot_ot)\60 & ':'  & Format(iif(isnull(a.tot_ot),0,a.tot_ot) Mod 60,'00'))   as total_ot," _
         & "(iif(isnull(a.tot_minute),0,a.tot_minute)\60 & ':'  & Format(iif(isnull(a.tot_minute),0,a.tot_minute) Mod 60,'00'))   as total_minute," _
         & "total_od,iif(isnumeric(trim(b.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(b.employee_code))   as Row_num " _
         & "   from ( emp_working_tra a inner join employees b on (a.employee_id=b.employee_id and month(a.month_date)= " & intMonth.ToString() & " and year(month_date)= " & intYear.ToString() & " )) inner join  " & QuoteAccessTableName(strEmpId) & " c on  a.employee_id=c.emp_id  order by iif(isnumeric(trim(b.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(b.employee_code)) "


                    InitializeCommand(strDbType)

                ElseIf strMasterTag.ToUpper = "MONTH_CHANGE_PROCESS" Then
                    ds = Insert_All_AttendanceMaster_Process(strConstring, dt_Start, strEmpId, strDbType)
                    Return ds

                ElseIf strMasterTag.ToUpper = "EMPPUNCH" Then
                    ds = Filter_Employee_Punch(strConstring, intCurrent_User, dt_Start, dt_End, intRepType, strDbType)
                    Return ds

                ElseIf strMasterTag.ToUpper = "ROSTER_DETAILS" Then
                    If intRepType = 1 Or intRepType = 2 Then
                        ' CInt throws on text that is not a number, unlike Val in the SQL Server
                        ' branch, and the Catch rewraps that error.
                        ds = sp_TmpGetWeeklyorDailyRosterDetails(strConstring, CInt(strEmpId), intRepType, strDbType)
                        Return ds
                    Else
                        SQL = "exec [sp_GetMonthlyRosterDetails] @intMasterId"
                        InitializeCommand(strDbType)
                        AddParameter("@intMasterId", SqlDbType.Int, 32, Val(strEmpId))
                        AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                        AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                        AddParameter("@intRepType", SqlDbType.Int, 32, intRepType)
                    End If

                ElseIf strMasterTag.ToUpper = "ATTENDANCE_PROCESS_DAILY" Then

                    SQL = "exec Attendance_Process_Daily  @dt_Start,@dt_End,@strEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then

                    ' strEmpId selects which master list to show and must not be Nothing here.
                    ' Each query joins two parts with union all: rows the user already holds in
                    ' user_app_permission, with chk 1, and the remaining rows of that master, with
                    ' chk 0. A caller gets the full list with the granted entries flagged.
                    If strEmpId.ToUpper = "COMPANY" Then
                        SQL = "select 1 as chk , b.master_id as id,trim(a.company_nm) as company_nm " _
                        & " from company_detail a left  join user_app_permission b  on a.id=b.master_id where b.userid=@userid and master_tag=@Tag_type union all " _
                        & "  select 0 as chk, a.id,a.company_nm from company_detail a where a.id not in(select master_id from user_app_permission where userid=@userid and master_tag=@Tag_type)  "

                    ElseIf strEmpId.ToUpper = "DEPARTMENT" Or strEmpId.ToUpper = "DESIGNATION" Then

                        SQL = "select 1 as chk ,b.master_id as id,trim(a.name) as name from emp_common_master a " _
                        & "left join user_app_permission b on a.id=b.master_id where b.userid=@userid and a.tag_type= @Tag_type and b.master_tag=@Tag_type  union all select 0 as chk,a.id,trim(a.name) as name from emp_common_master a where  a.id not in(select master_id from user_app_permission where userid=@userid and master_tag=@Tag_type) and tag_type=@Tag_type"

                    ElseIf strEmpId.ToUpper = "BRANCH" Then
                        SQL = "select 1 as chk ,b.master_id as id,trim(a.name) as name from branch_master a " _
                        & "left  join user_app_permission b on a.id=b.master_id where b.userid=@userid and b.master_tag=@Tag_type union all select 0 as chk,a.id,trim(a.name) as name from branch_master a where  a.id not in(select master_id from user_app_permission where userid=@userid and master_tag=@Tag_type) "
                    ElseIf strEmpId.ToUpper = "CATEGORY" Then
                        SQL = "select distinct 1 as chk, a.id,trim(a.name) as name from category_master_tra a left  join user_app_permission b on b.master_id=a.id where b.userid=@userid and master_tag=@Tag_type  union all select distinct 0 as chk, a.id,trim(a.name) as name from category_master_tra a where a.id not in(select master_id from user_app_permission where userid=@userid and master_tag=@Tag_type ) "
                    ElseIf strEmpId.ToUpper = "USER" Then
                        ' For USER the result is just the user's own login row, marked chk 1.
                        SQL = "select 1 as chk , id,trim(login_name) as name from Login_info where id=@userid "
                    End If
                    InitializeCommand(strDbType)
                    ' These use OleDbType values instead of SqlDbType because the command goes
                    ' through the OLE DB provider for Access.
                    AddParameter("@userid", OleDb.OleDbType.Integer, 32, intRepType)
                    AddParameter("@Tag_type", OleDb.OleDbType.Char, 8000, strEmpId)
                ElseIf strMasterTag.ToUpper = "RAWPUNCH" Then

                    ' Approval tags are turned into labels: A becomes Added, U becomes Updated and
                    ' anything else becomes Device. A null tran_id becomes 0. The join to
                    ' employees adds the employee's shift_id, and rows come out in order of
                    ' Att_PunchRecDate.
                    SQL = "select a.Punch_month,a.Emp_id,trim(a.Card_Number) as Card_Number,a.Att_PunchDownDate,a.Att_PunchRecDate,trim(a.Dev_Id) as Dev_id,trim(a.Dev_Location) as Dev_Location ,trim(a.Dev_Direction) as Dev_Direction ,a.Punch_RawDate,a.Dev_Verify,a.Punch_Tag,a.Aprved_Tag,switch(a.Aprved_Tag='A','Added',a.Aprved_Tag='U','Updated',true,'Device') as AprvdPunchStatus,a.Apl_userid,a.comp_id,a.Punch_Img,a.remarks,iif(isnull(a.tran_id),0,a.tran_id) as tran_id,b.shift_id from Tran_DeviceAttRec a inner join employees b on (a.emp_id=b.employee_id) where a.Emp_id=@Emp_Id and cdate(a.Att_PunchRecDate) between cdate(@dt_start) and cdate(@dt_end) order by a.Att_PunchRecDate"
                    InitializeCommand(strDbType)
                    ' OLE DB fills placeholders by position, not by name. The three values are
                    ' added in the order the placeholders appear in the text, so the first
                    ' placeholder, @Emp_Id, receives the value added under @strEmpId.
                    AddParameter("@strEmpId", OleDb.OleDbType.Char, 8000, strEmpId)

                    AddParameter("@dt_Start", OleDb.OleDbType.Date, 16, dt_Start)
                    AddParameter("@dt_End", OleDb.OleDbType.Date, 16, dt_End)
                ElseIf strMasterTag.ToUpper = "IMPDEVEMP" Then
                    ds = SP_ImpDevEmployee(strConstring, strEmpId, strDbType)
                    Return ds
                ElseIf strMasterTag.ToUpper = "EMP_INFO" Then
                    ' The query builds one profile row per employee listed in the table named by
                    ' strEmpId. Inner joins require a branch, department, designation and
                    ' category, so an employee missing any of these drops out. Left joins for the
                    ' remaining masters leave blanks instead. Jet needs each extra join wrapped in
                    ' its own parentheses, hence the nesting, and null name parts are replaced
                    ' with blanks before concatenation.
                    SQL = "select  distinct  trim(a.employee_code) as  [Employee Code],clng(a.card_no) as  [Card No], " _
                    & "(trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], " _
                    & "trim(b.name) as  [Branch],trim(c.name) as  [Department], " _
                    & "trim(d.name) as  [Designation], trim(f.name)  as [Category], " _
                    & "Format(a.birth_date,'Short Date')  as [Birth Date], Format(a.join_date,'Short Date') as  [Joining Date], " _
                    & "trim(a.gender) as [Gender], iif(isnull(a.employment_type),' ',trim(a.employment_type))  as [Employment Type],Format(a.left_date,'dd/MM/yyyy') as  [Left Date]," _
                    & "format(a.confirm_date,'dd/MM/yyyy') as [Confirm Date],format(a.resig_date,'dd/MM/yyyy') as [Resign Date], format(a.retire_date,'dd/MM/yyyy') as [Retire Date]," _
                    & "(trim(a.monther_fname)  & ' ' & iif(isnull(a.monther_lname),' ',trim(a.monther_lname))) as  [Mother Name], (iif(isnull(a.res_address1),'',trim(a.res_address1)) + ' ' + iif(isnull(a.res_address2),'',trim(a.res_address2)) ) as [Residetial Address],iif(isnull(a.res_pincode),'',trim(a.res_pincode)) as [Res Pincode]," _
                    & "(iif(isnull(a.per_address1),'',trim(a.per_address1)) + ' ' + iif(isnull(a.per_address2),'',trim(a.per_address2)) ) as [Permanent Address] ,iif(isnull(a.per_pincode),'',trim(a.per_pincode)) as [Permanent Pincode], " _
                    & "iif(isnull(a.res_phone_no),'',trim(a.res_phone_no)) as [Phone No], iif(isnull(a.res_mobile_no),'',trim(a.res_mobile_no)) as [Mobile No], " _
                    & "iif(isnull(a.email),'',trim(a.email)) as Email, iif(isnull(a.extension_no),'',trim(a.extension_no)) as [Extension No],iif(isnull(a.physical_status),'',trim(a.physical_status)) as [Physical Status], " _
                    & "iif(isnull(a.marital_status),'',trim(a.marital_status))  as [Marital Status],iif(isnull(m.name),'',trim(m.name)) as [Blood Group], " _
                    & "iif(isnull(n.name),'',trim(n.name)) as [Nationality], iif(isnull(o.name),'',trim(o.name)) as [Religion], iif(isnull(p.name),'',trim(p.name)) as [Social Status], " _
                    & "iif(isnull(a.bank_account),'',trim(a.bank_account)) as [Bank Account No], iif(isnull(a.bank_name),'',trim(a.bank_name)) as [Bank Name],iif(isnull(a.bank_branch_name),'',trim(a.bank_branch_name)) as [Bank Branch Name], iif(isnull(a.code_ifsc),'',trim(a.code_ifsc)) as [IFSC Code], " _
                    & "a.marriage_date as [Marriage Date] , iif(isnull(a.emergency_no),'',trim(a.emergency_no)) as [Emergency No], " _
                    & "(trim(a.spouse_fname)  & ' ' & iif(isnull(a.spouse_lname),' ',trim(a.spouse_lname))) as [Spouse Name]," _
                    & "iif(isnull(q.company_nm),'',trim(q.company_nm)) as [Company Name],iif(isnull(r.name),'',trim(r.name)) as [Shift Group],iif(isnull(s.group_name),'',trim(s.group_name)) as [Holiday Group],iif(isnull(t.group_name),'',trim(t.group_name)) as [Leave Group],iif(isnull(v.name),'',trim(v.name)) as [Shift Name]," _
                    & "iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_num  From((((((((((((((( ((((( " & QuoteAccessTableName(strEmpId) & " x inner join   " _
                    & " employees  a on a.employee_id=x.emp_id)  inner join branch_master   b on   a.branch_id = b.id ) inner join emp_common_master   c on " _
                    & " (a.department_id = c.id and c.tag_type = 'department' ))  inner join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') ) inner join " _
                    & " category_master_tra   f  on  a.category_id=f.id) left  join country_state_city g on (a.res_city_id=g.id and g.tag_type='city')) left  join country_state_city h on (a.res_state_id=h.id and h.tag_type='state')) left  join country_state_city i on (a.res_country_id=i.id and i.tag_type='country'))left  join country_state_city j on (a.per_city_id=j.id and j.tag_type='city')) left  join country_state_city k on (a.per_state_id=k.id and k.tag_type='state')) left  join country_state_city l on (a.per_country_id=l.id and l.tag_type='country')) left  join emp_common_master m on (a.bloodgroup=m.id and m.tag_type='bloodgroup')) left  join emp_common_master n on (a.nationality=n.id and n.tag_type='nationality')) left  join emp_common_master o on (a.religion=o.id and o.tag_type='religion')) left  join emp_common_master p on (a.social_status=p.id and p.tag_type='socialstatus')) left  join company_detail q on a.comp_id=q.id) left  join emp_common_master r on (a.shift_groupid=r.id and r.tag_type='SHIFTGROUP')) left  join holidaygroup_master s on a.holiday_group=s.id ) left  join leavegroup_master t on a.leave_group=t.id) left outer join shift_master v on a.shift_id=v.id )  Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"
                    InitializeCommand(strDbType)
                ElseIf strMasterTag.ToUpper = "GETEMPATT_STATUS" Then
                    ' For attendance status, intRepType is the user id and strEmpId the employee
                    ' text, as in the SQL Server branch.
                    ds = SP_GetEmpAttStatus(strConstring, intRepType, strEmpId, strDbType)
                    Return ds

                ElseIf strMasterTag.ToUpper = "BACKUPEMP_VALIDATION" Then
                    ' Twelve single-row counts are cross-joined into one row. Sets a to d count
                    ' other leave entries naming the proposed backup that overlap the range. Sets
                    ' e to h count entries whose backup is the applying employee, limited to leave
                    ' groups with CompEmp_Alwd set to Yes. Sets i to l count the backup employee's
                    ' own leave that overlaps. Overlap is tested by containment or by either end
                    ' falling inside the range, and id<>@intMaxId leaves the record being edited
                    ' out of every count.
                    SQL = "select a.*,b.*,c.*,d.*,e.*,f.*,g.*,h.*,i.*,j.*,k.*,l.* from " _
                  & "(select Count(backup_emp) as firstresult from emp_leave_entry where id<>@intMaxId and backup_emp=@intbackupempId " _
                  & "and  (cdate(@dt_Start)>=leave_from and cdate(@dt_End)<=leave_till))  a," _
                  & "(select Count(backup_emp) as secondresult from emp_leave_entry where id<>@intMaxId and backup_emp=@intbackupempId " _
                  & "and  (cdate(@dt_Start)>=leave_from and cdate(@dt_End)<=leave_till) ) b," _
                  & "(select Count(backup_emp) as thirdresult from emp_leave_entry where id<>@intMaxId and backup_emp=@intbackupempId" _
                  & " and (leave_from between cdate(@dt_Start) and cdate(@dt_End))  ) c," _
                  & "(select Count(backup_emp) as fourresult from emp_leave_entry where id<>@intMaxId and backup_emp=@intbackupempId " _
                  & "and (leave_till between  cdate(@dt_Start) and cdate(@dt_End))  ) d," _
                  & "(select Count(backup_emp) as fiveresult from emp_leave_entry a inner join leavegroup_master b on (a.leave_id=b.leave_id and b.CompEmp_Alwd='Yes' and a.leave_group=b.id and a.id<>@intMaxId and a.backup_emp=@intEmpId and (cdate(@dt_Start)>=a.leave_from and cdate(@dt_End)<=a.leave_till) ) )e," _
                  & "(select Count(backup_emp) as sixresult from emp_leave_entry a inner join leavegroup_master b on (a.leave_id=b.leave_id and b.CompEmp_Alwd='Yes' and a.leave_group=b.id and a.id<>@intMaxId and a.backup_emp=@intEmpId and (cdate(@dt_End)>=a.leave_from and cdate(@dt_End)<=a.leave_till) ) ) f," _
                  & "(select Count(backup_emp) as sevenresult from emp_leave_entry a inner join leavegroup_master b on (a.leave_id=b.leave_id and b.CompEmp_Alwd='Yes' and a.leave_group=b.id and a.id<>@intMaxId and a.backup_emp=@intEmpId and (a.leave_from between cdate(@dt_Start) and cdate(@dt_End)) ) ) g," _
                  & "(select Count(backup_emp) as eightresult from emp_leave_entry a inner join leavegroup_master b on (a.leave_id=b.leave_id and b.CompEmp_Alwd='Yes' and a.leave_group=b.id and a.id<>@intMaxId and a.backup_emp=@intEmpId and (a.leave_till between cdate(@dt_Start) and cdate(@dt_End)) )) h," _
                  & "(select Count(employee_id) as nineresult from emp_leave_entry where id<>@intMaxId and employee_id=@intbackupempId and (cdate(@dt_Start)>=leave_from and cdate(@dt_Start)<=leave_till) ) i," _
                  & "(select Count(employee_id) as tenresult from emp_leave_entry where id<>@intMaxId and employee_id=@intbackupempId and (cdate(@dt_End)>=leave_from and cdate(@dt_End)<=leave_till) ) j," _
                  & "(select Count(employee_id) as elevenresult from emp_leave_entry where id<>@intMaxId and employee_id=@intbackupempId and (leave_from between cdate(@dt_Start) and cdate(@dt_End)) ) k," _
                  & "(select Count(employee_id) as twelveresult from emp_leave_entry where id<>@intMaxId and employee_id=@intbackupempId and (leave_till between cdate(@dt_Start) and cdate(@dt_End)) ) l "
                    InitializeCommand(strDbType)
                    ' These are added in the order each name first appears in the text, which is
                    ' the order OLE DB's positional binding needs; keep that order when editing
                    ' the query.
                    AddParameter("@intMaxId", OleDb.OleDbType.Integer, 32, Val(strEmpId))
                    AddParameter("@intbackupempId", OleDb.OleDbType.Integer, 32, intOpt1)
                    AddParameter("@dt_Start", OleDb.OleDbType.Date, 16, dt_Start)
                    AddParameter("@dt_End", OleDb.OleDbType.Date, 16, dt_End)
                    AddParameter("@intEmpId", OleDb.OleDbType.Integer, 32, intRepType)

                ElseIf strMasterTag.ToUpper() = "HALFDAYLEAVE_VALIDATION" Then
                    ' Three counts for the applying employee on the start day. Firstresult counts
                    ' half-day entries starting that day. Secondresult counts those whose hh:mm
                    ' window overlaps the requested times. Thirdresult counts full-day leave
                    ' covering dt_Start. The record being edited is left out of each count.
                    SQL = "select a.*,b.*,c.* from (select Count(employee_id) as Firstresult from emp_leave_entry where id<>@intMaxId and employee_id=@intEmpId and cdate(leave_from)=cdate(@dt_Start) and leave_status <>'Full Day') a, " _
                    & "(select Count(employee_id) as Secondresult from emp_leave_entry where id<>@intMaxId and employee_id=@intEmpId" _
                    & " and cdate(leave_from)=cdate(@dt_Start) and (( format(start_time,'hh:mm')>=format(cdate(@dt_Start),'hh:mm') and format(end_time,'hh:mm') <= format(cdate(@dt_End),'hh:mm')) or (format(cdate(@dt_Start),'hh:mm')" _
                    & " between format(start_time,'hh:mm') and format(end_time,'hh:mm')) or (format(cdate(@dt_End),'hh:mm') between format(start_time,'hh:mm') and format(end_time,'hh:mm')))" _
                    & " and leave_status<>'Full Day') b," _
                    & " (select Count(employee_id) as Thirdresult from emp_leave_entry where id<>@intMaxId and Employee_id=@intEmpId and (cdate(@dt_Start)>=leave_from and cdate(@dt_Start)<=leave_till) and leave_status='Full Day') c"
                    InitializeCommand(strDbType)
                    ' As above, the values follow the first-appearance order of the placeholders:
                    ' record id, employee, start, end.
                    AddParameter("@intMaxId", OleDb.OleDbType.Integer, 32, Val(strEmpId))
                    AddParameter("@intEmpId", OleDb.OleDbType.Integer, 32, intRepType)
                    AddParameter("@dt_Start", OleDb.OleDbType.Date, 16, dt_Start)
                    AddParameter("@dt_End", OleDb.OleDbType.Date, 16, dt_End)
                ElseIf strMasterTag.ToUpper = "EXISTCOFFDATE" Then
                    ' For comp-off date checks, the helper receives intRepType before strEmpId and
                    ' returns its own DataSet.
                    ds = sp_CheckExistDate(strConstring, intRepType, strEmpId, dt_Start, dt_End, strDbType)
                    Return ds

                ElseIf strMasterTag.ToUpper = "SPECIALHOLIDAYSAVE" Then
                    ds = sp_SpecialHolidayEntry(strConstring, strEmpId, CStr(intRepType), strOpt2, intOpt1, "ACCESS")
                    Return ds

                ElseIf strMasterTag.ToUpper = "SALARY_PROCESS_ALL" Then
                    ds = sp_GetSalaryAfterCalculation(strConstring, strEmpId, dt_Start, strDbType)
                    Return ds

                ElseIf strMasterTag.ToUpper = "EMP_EARNING" Or strMasterTag.ToUpper = "EMP_DEDUCTION" Then
                    ' intRepType is converted to text and passed as the employee id, and strEmpId
                    ' carries the earning-or-deduction tag.
                    ds = sp_Get_Emp_Earning_Deduction(strConstring, CStr(intRepType), strEmpId, strDbType)
                    Return ds

                ElseIf strMasterTag.ToUpper = "ISTLALLOCATE" Then
                    SQL = "select COUNT(*) as CheckTLstatus from tbl_team where emp_id=@intEmpId and App_id=@intTlId and Tag_Type='L'"
                    InitializeCommand(strDbType)
                    ' Here Val converts the employee id to a number, and intRepType is the leader
                    ' id, matching the count query of the SQL Server branch.
                    AddParameter("@intEmpId", OleDb.OleDbType.Integer, 32, Val(strEmpId))
                    AddParameter("@intTlId", OleDb.OleDbType.Integer, 32, intRepType)
                ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                    ' The staged employees (strEmpId is their table) that have leave of dt_Start's year.
                    SQL = "select a.employee_id from emp_leave a inner join " & QuoteAccessTableName(strEmpId) & " b on (a.employee_id=b.emp_id) where year(a.for_year)=year(@dt_Start)"
                    InitializeCommand(strDbType)
                    AddParameter("@dt_Start", OleDb.OleDbType.Date, 16, dt_Start)
                ElseIf strMasterTag.ToUpper() = "MAX_LEAVEALLOWED" Then
                    ' The Access path returns one row of zeros under fixed column names for these
                    ' leave checks, so callers that read those columns get 0.
                    SQL = "select 0 as sumfirsttaken,0 as sumlasttaken"
                ElseIf strMasterTag.ToUpper() = "MAX_CONTALWD" Then
                    SQL = "select 0 as maxcontinuedata"
                ElseIf strMasterTag.ToUpper() = "MAXIMUM_LEAVE" Then
                    SQL = "select 0 as TotalTaken,0 as Totalleave_Value,0 as ReqWDay,0 as Work_Days,0 as ReqNoticeDay,0 as Totnoticetaken,0 as checkempresign"
                End If
            Else
                ' The Oracle branch names procedures without exec and marks each value as an
                ' input. Procedures that return rows hand them back through a RefCursor output
                ' parameter. Dates are sent as day-month-year text with no leading zeros: day 5 of
                ' month 3 becomes "5-3-" followed by the four-digit year. The 23:59 time set by
                ' the normalisation is not carried into these strings.
                If strMasterTag.ToUpper = "ATTENDANCE_PROCESS_ALL" Or strMasterTag.ToUpper = "ATTENDANCE_PROCESS" Then

                    If strMasterTag.ToUpper = "ATTENDANCE_PROCESS_ALL" Then
                        SQL = "Sp_Attendance_Process_All"
                    ElseIf strMasterTag.ToUpper = "ATTENDANCE_PROCESS" Then
                        SQL = "Attendance_Process  @dt_Start,@dt_End,@strEmpId"
                    End If
                    InitializeCommand(strDbType)
                    start_date = dt_Start.Day.ToString() & "-" & dt_Start.Month.ToString() & "-" & dt_Start.Year.ToString() & ""

                    actual_date = dt_End.Day.ToString() & "-" & dt_End.Month.ToString() & "-" & dt_End.Year.ToString() & ""

                    AddParameter(":dt_Start", OracleDbType.Date, 16, start_date, Data.ParameterDirection.Input)
                    AddParameter(":dt_End", OracleDbType.Date, 16, actual_date, Data.ParameterDirection.Input)
                    AddParameter(":strEmpId", OracleDbType.Varchar2, 30, strEmpId, Data.ParameterDirection.Input)
                    ' The RefCursor output receives the procedure's result set, which FillDataSet
                    ' reads at the end.
                    AddParameter(":strCur", OracleDbType.RefCursor, Data.ParameterDirection.Output)
                ElseIf strMasterTag.ToUpper = "EMPPUNCHDTL" Then
                    ' Val maps non-numeric text to 0, as in the SQL Server branch, before the id
                    ' is sent as Int32.
                    intEmpId = Val(strEmpId)
                    SQL = "sp_AttendanceLog"
                    InitializeCommand(strDbType)
                    inaStart = dt_Start.Day.ToString() & "-" & dt_Start.Month.ToString() & "-" & dt_Start.Year.ToString() & ""
                    inaEnd = dt_End.Day.ToString() & "-" & dt_End.Month.ToString() & "-" & dt_End.Year.ToString() & ""
                    AddParameter("strStart", OracleDbType.Date, 16, inaStart, Data.ParameterDirection.Input)
                    AddParameter("strEnd", OracleDbType.Date, 16, inaEnd, Data.ParameterDirection.Input)
                    AddParameter("intEmpId", OracleDbType.Int32, 32, intEmpId, Data.ParameterDirection.Input)
                    AddParameter("strCur", OracleDbType.RefCursor, Data.ParameterDirection.Output)

                ElseIf strMasterTag.ToUpper = "RAWPUNCH" Then
                    intEmpId1 = Val(strEmpId)
                    SQL = "Attendance_RawPunch"
                    InitializeCommand(strDbType)
                    start_date = dt_Start.Day.ToString() & "-" & dt_Start.Month.ToString() & "-" & dt_Start.Year.ToString() & ""
                    actual_date = dt_End.Day.ToString() & "-" & dt_End.Month.ToString() & "-" & dt_End.Year.ToString() & ""
                    AddParameter("strStart", OracleDbType.Date, 16, start_date, Data.ParameterDirection.Input)
                    AddParameter("strEnd", OracleDbType.Date, 16, actual_date, Data.ParameterDirection.Input)
                    AddParameter("intEmpId", OracleDbType.Int32, 32, intEmpId1, Data.ParameterDirection.Input)
                    AddParameter("strCur", OracleDbType.RefCursor, Data.ParameterDirection.Output)
                ElseIf strMasterTag.ToUpper = "PUNCH_DAILY" Then

                    SQL = "Attendance_Log_Daily"
                    strStart = dt_Start.Day.ToString() & "-" & dt_Start.Month.ToString() & "-" & dt_Start.Year.ToString() & ""
                    strEnd = dt_End.Day.ToString() & "-" & dt_End.Month.ToString() & "-" & dt_End.Year.ToString() & ""


                    InitializeCommand(strDbType)
                    AddParameter(":intRepType", OracleDbType.Int32, 32, intRepType, Data.ParameterDirection.Input)
                    AddParameter(":strStart", OracleDbType.Date, 16, strStart, Data.ParameterDirection.Input)
                    AddParameter(":strEnd", OracleDbType.Date, 16, strEnd, Data.ParameterDirection.Input)
                    AddParameter(":strEmpId", OracleDbType.Varchar2, 30, strEmpId, Data.ParameterDirection.Input)
                    AddParameter(":strCur", OracleDbType.RefCursor, Data.ParameterDirection.Output)
                ElseIf strMasterTag.ToUpper = "GET_EMPWORKING" Then
                    intMonth = dt_Start.Month
                    intYear = dt_Start.Year
                    SQL = "Get_Emp_working_tra"
                    InitializeCommand(strDbType)
                    ' This branch keeps @ prefixes on its names while the other Oracle branches
                    ' use a colon or no prefix; the same month and year of dt_Start are sent.
                    AddParameter("@intMonth", OracleDbType.Int32, 32, intMonth, Data.ParameterDirection.Input)
                    AddParameter("@intYear", OracleDbType.Int32, 32, intYear, Data.ParameterDirection.Input)
                    AddParameter("@strEmpId", OracleDbType.Varchar2, 30, strEmpId, Data.ParameterDirection.Input)
                    AddParameter("@strCur", OracleDbType.RefCursor, Data.ParameterDirection.Output)
                ElseIf strMasterTag.ToUpper = "MONTH_CHANGE_PROCESS" Then
                    SQL = "Insert_All_AttendanceMaster"
                    InitializeCommand(strDbType)
                    strStartTran = dt_Start.Day.ToString() & "-" & dt_Start.Month.ToString() & "-" & dt_Start.Year.ToString() & ""

                    AddParameter("@strStart", OracleDbType.Date, 16, strStartTran, Data.ParameterDirection.Input)
                    AddParameter("@strEmpId", OracleDbType.Varchar2, 30, strEmpId, Data.ParameterDirection.Input)
                ElseIf strMasterTag.ToUpper = "EMPPUNCH" Then
                    start_date = dt_Start.Day.ToString() & "-" & dt_Start.Month.ToString() & "-" & dt_Start.Year.ToString() & ""
                    actual_date = dt_End.Day.ToString() & "-" & dt_End.Month.ToString() & "-" & dt_End.Year.ToString() & ""
                    SQL = "Filter_Employee_Punch"
                    InitializeCommand(strDbType)
                    AddParameter(":intRepType", OracleDbType.Int32, 32, intRepType, Data.ParameterDirection.Input)
                    AddParameter(":strStart", OracleDbType.Date, 16, start_date, Data.ParameterDirection.Input)
                    AddParameter(":strEnd", OracleDbType.Date, 16, actual_date, Data.ParameterDirection.Input)
                    AddParameter(":intCurrent_User", OracleDbType.Int32, 16, intCurrent_User, Data.ParameterDirection.Input)
                    AddParameter(":strCur", OracleDbType.RefCursor, Data.ParameterDirection.Output)

                ElseIf strMasterTag.ToUpper = "ROSTER_DETAILS" Then
                    ' Report types 1 and 2 select the weekly-or-daily roster procedure, which
                    ' receives the master id from Val(strEmpId) and the report type.
                    If intRepType = 1 Or intRepType = 2 Then
                        SQL = "sp_WeeklyorDailyRsterDtails"
                    End If
                    InitializeCommand(strDbType)
                    AddParameter(":intMasterId", OracleDbType.Int32, 32, Val(strEmpId), Data.ParameterDirection.Input)
                    AddParameter(":intRepType", OracleDbType.Int32, 32, intRepType, Data.ParameterDirection.Input)
                    AddParameter(":strCur", OracleDbType.RefCursor, Data.ParameterDirection.Output)

                ElseIf strMasterTag.ToUpper = "ATTENDANCE_PROCESS_DAILY" Then
                    SQL = "exec Attendance_Process_Daily"
                    InitializeCommand(strDbType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then
                    ' For permissions on Oracle, intRepType is the user id and strEmpId the tag
                    ' type, and the rows come back through the cursor.
                    SQL = "spp_FillPermissionOnEditMode"
                    InitializeCommand(strDbType)
                    AddParameter(":intRepType", OracleDbType.Int32, 32, intRepType, Data.ParameterDirection.Input)
                    AddParameter(":Tag_type", OracleDbType.Varchar2, 8000, strEmpId, Data.ParameterDirection.Input)
                    AddParameter(":strCur", OracleDbType.RefCursor, Data.ParameterDirection.Output)
                ElseIf strMasterTag.ToUpper = "EMP_INFO" Then
                    SQL = "SP_GetEmployee_Info"
                    InitializeCommand(strDbType)
                    AddParameter(":strEmpId", OracleDbType.Varchar2, 100, strEmpId, Data.ParameterDirection.Input)
                    AddParameter(":strCur", OracleDbType.RefCursor, Data.ParameterDirection.Output)
                End If
            End If

            ' All paths that do not return early land here. The result goes into a table named
            ' Attendance_info, whatever the tag, so callers find the rows under that name.
            FillDataSet(ds, "Attendance_info", strDbType)
            Return ds
        Catch ex As System.Exception
            ' The new exception keeps the caught message and the caught exception's own
            ' InnerException. The caught exception itself is not chained, so its stack trace does
            ' not reach the caller.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Gives the bracketed name of a table that the Access queries for GET_EMPWORKING, EMP_INFO and
    ''' LEAVE_ENTRY join to. The name has to be written into the text, because a table name cannot
    ''' be a parameter. The input is trimmed and may arrive with or without one pair of outer
    ''' brackets, and Nothing is treated as empty.
    ''' </summary>
    Private Shared Function QuoteAccessTableName(ByVal strName As String) As String
        Dim strTable As String = If(strName, "").Trim()
        ' One outer pair of brackets is removed, so "[Tmp1]" becomes Tmp1. The length test means
        ' "[]" is not reduced here; it still holds brackets and is rejected below.
        If strTable.Length > 2 AndAlso strTable.StartsWith("[") AndAlso strTable.EndsWith("]") Then
            strTable = strTable.Substring(1, strTable.Length - 2)
        End If
        ' An empty name, or one still holding a bracket such as "a]b", throws an
        ' ArgumentException. A ] inside the name would close the quoted name early in the query
        ' text. The exception names strEmpId because callers pass that argument as the table name.
        If strTable.Length = 0 OrElse strTable.IndexOfAny(New Char() {"["c, "]"c}) >= 0 Then
            Throw New ArgumentException("Invalid table name.", "strEmpId")
        End If
        ' Both " Tmp1 " and "[Tmp1]" come back as "[Tmp1]", ready to drop into the FROM or JOIN
        ' clause.
        Return "[" & strTable & "]"
    End Function
End Class
