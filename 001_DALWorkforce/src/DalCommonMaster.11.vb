' Runs one punch, leave, pay-group or allowance maintenance action, chosen by the class-level
' strMasterTag, against SQL Server, Access or any other database type, which gets Oracle parameter
' types. DML_Punch first stretches the date range to whole days. Each database branch then either
' returns early, directly or through DalModuleFunction helpers, or fills the shared SQL field and
' its parameters through InitializeCommand and AddParameter. Branches that do not return are run
' by a single ExecuteStoredProcedure call at the end. strMasterTag is read but never set here, so
' callers must assign it before each call.
Imports System.Data
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Imports VB = Microsoft.VisualBasic
Imports System.Net.Mail

Partial Public Class DalCommonMaster
    Inherits DALBase

#Region "Sync Punch Data"
    ''' <summary>
    ''' strEmpId is not always one employee id. It can be a plain id, a list passed as text, XML for
    ''' the pay-group and allowance tags, or an Access table name for LEAVEGROUP_REMOVE. intGrpId is
    ''' the leave, pay or allowance group. intId2 is not read.
    ''' </summary>
    Public Function DML_Punch(ByVal strEmpId As String, ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal strDbType As String = "SQL", Optional ByVal intGrpId As Integer = 0, Optional ByVal intId2 As Integer = 0) As Boolean
        Dim strStart As String
        Dim strEnd As String
        Dim intEmpID As Integer
        Try
            ' Appends an explicit midnight time to the date's text and parses it back, so the
            ' range starts at the beginning of the start day.
            dt_Start = CDate(dt_Start & " 00:00:00")
            ' Extends the end to one minute before the next midnight with seconds at zero. For
            ' example, 31 Jan 00:00 becomes 31 Jan 23:59:00. A time already on dt_End is added to
            ' rather than replaced.
            dt_End = dt_End.AddHours(23).AddMinutes(59).AddSeconds(0)
            If strDbType.ToUpper = "SQL" Then
                If strMasterTag.ToUpper = "DELETE_DUPLICATE_PUNCH" Then
                    ' The employee-wide form passes 0 as the first argument and the employee
                    ' filter as the fourth. The EMPWISE form below reverses this, matching the
                    ' Oracle branches that pass Emp_Id 0 or the id.
                    SQL = "exec SP_Delete_Duplicate_Punch 0, '" & _
                                dt_Start.ToString("MM/dd/yyyy HH:mm") & "','" & _
                                dt_End.ToString("MM/dd/yyyy HH:mm") & "',@strEmpId"
                    InitializeCommand("SQL")
                    ' If(strEmpId, "") sends an empty string instead of Nothing, so the parameter
                    ' always carries a value.
                    AddParameter("@strEmpId", SqlDbType.VarChar, 0, If(strEmpId, ""))
                ElseIf strMasterTag.ToUpper = "DELETE_DUPLICATE_PUNCH_EMPWISE" Then
                    SQL = "exec SP_Delete_Duplicate_Punch @strEmpId,'" & _
                                dt_Start.ToString("MM/dd/yyyy HH:mm") & "','" & _
                                dt_End.ToString("MM/dd/yyyy HH:mm") & "',''"
                    InitializeCommand("SQL")
                    AddParameter("@strEmpId", SqlDbType.VarChar, 0, If(strEmpId, ""))
                ElseIf strMasterTag.ToUpper = "DROP_EMP_SELECTED" Then
                    SQL = "exec sp_Drop_Emp_Selected_Random"
                    InitializeCommand("SQL")
                ElseIf strMasterTag.ToUpper = "LEAVEPROCESS" Then
                    ' Only the start date is sent, as MM/dd/yyyy text inside the statement, with
                    ' no time part.
                    SQL = "exec SP_LeaveCarryForward  @strEmpId,'" & dt_Start.ToString("MM/dd/yyyy") & "' "
                    InitializeCommand("SQL")
                    AddParameter("@strEmpId", SqlDbType.VarChar, 0, If(strEmpId, ""))
                ElseIf strMasterTag.ToUpper = "ATTENDANCE_PROCESS_BYID" Then
                    ' No SQL Server work for this tag. It reports success without reaching
                    ' ExecuteStoredProcedure.
                    Return True
                ElseIf strMasterTag.ToUpper = "LEAVEGROUP_NEW" Then
                    ' The three LEAVEGROUP tags build the same argument list but call different
                    ' procedures: _NEW to SP_ApplyLeaveGroup, _OVERRIDE to the override procedure,
                    ' and plain LEAVEGROUP to the assign procedure.
                    SQL = "exec [SP_ApplyLeaveGroup] @strEmpId, " & intGrpId & ",'" & _
                                dt_Start.ToString("MM/dd/yyyy") & "','" & _
                                dt_End.ToString("MM/dd/yyyy") & "' "
                    InitializeCommand("SQL")
                    AddParameter("@strEmpId", SqlDbType.VarChar, 0, If(strEmpId, ""))
                ElseIf strMasterTag.ToUpper = "LEAVEGROUP_OVERRIDE" Then
                    SQL = "exec [SP_ApplyLeaveGroup_Overide] @strEmpId, " & intGrpId & ",'" & _
                               dt_Start.ToString("MM/dd/yyyy") & "','" & _
                               dt_End.ToString("MM/dd/yyyy") & "' "
                    InitializeCommand("SQL")
                    AddParameter("@strEmpId", SqlDbType.VarChar, 0, If(strEmpId, ""))
                ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then
                    SQL = "exec [SP_ApplyLeaveGroup_Assign] @strEmpId, " & intGrpId & ",'" & _
                                dt_Start.ToString("MM/dd/yyyy") & "','" & _
                                dt_End.ToString("MM/dd/yyyy") & "' "
                    InitializeCommand("SQL")
                    AddParameter("@strEmpId", SqlDbType.VarChar, 0, If(strEmpId, ""))
                ElseIf strMasterTag.ToUpper = "LEAVEGROUP_REMOVE" Then
                    SQL = "exec sp_ApplyForLeave_Remove @strEmpId, " & intGrpId & ", '" & dt_Start.ToString("MM/dd/yyyy") & "'"
                    InitializeCommand("SQL")
                    AddParameter("@strEmpId", SqlDbType.VarChar, 0, If(strEmpId, ""))
                ElseIf strMasterTag.ToUpper = "PAYGROUPASSIGN_UPDATE" Then
                    ' Here strEmpId carries XML, sent as an Xml parameter. dt_Start goes as a
                    ' typed DateTime already set to midnight, not as formatted text.
                    SQL = "exec [sp_ApplyPayGrp] @XmlMasterId,@dt_Start,@intGrpId"
                    InitializeCommand(strDbType)
                    AddParameter("@XmlMasterId", SqlDbType.Xml, 0, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@intGrpId", SqlDbType.Int, 32, intGrpId)
                ElseIf strMasterTag.ToUpper = "APPLYNEW_ALLOWANCE" Then
                    SQL = "exec [mysp_ApplyNewAllowance] @XmlMasterId,@dt_Start,@intGrpId"
                    InitializeCommand(strDbType)
                    AddParameter("@XmlMasterId", SqlDbType.Xml, 0, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@intGrpId", SqlDbType.Int, 32, intGrpId)
                ElseIf strMasterTag.ToUpper = "OVERRIGHT_ALLOWANCE" Or strMasterTag.ToUpper = "REMOVE_ALLOWANCE" Then
                    ' Both the overwrite and remove tags call one procedure, and the tag itself
                    ' goes in @strAlwTag so the procedure can tell them apart.
                    SQL = "exec [mysp_OverrightAllowance] @XmlMasterId,@dt_Start,@intGrpId,@strAlwTag"
                    InitializeCommand(strDbType)
                    AddParameter("@XmlMasterId", SqlDbType.Xml, 0, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@intGrpId", SqlDbType.Int, 32, intGrpId)
                    AddParameter("@strAlwTag", SqlDbType.VarChar, 30, strMasterTag)
                End If
            ElseIf strDbType.ToUpper = "ACCESS" Then
                If strMasterTag.ToUpper = "DELETE_DUPLICATE_PUNCH" Then
                    ' Duplicate-punch deletion has no Access counterpart and is reported as done.
                    Return True
                ElseIf strMasterTag.ToUpper = "DELETE_DUPLICATE_PUNCH_EMPWISE" Then
                    Return True
                ElseIf strMasterTag.ToUpper = "DROP_EMP_SELECTED" Then
                    ' Access branches that call DalModuleFunction return that helper's result
                    ' directly, bypassing the shared command and the final execute.
                    Return DalModuleFunction.Drop_Table(DalModuleFunction.strConstring)
                ElseIf strMasterTag.ToUpper = "LEAVEPROCESS" Then
                    Return DalModuleFunction.SP_LeaveCarryForward(DalModuleFunction.strConstring, strEmpId, dt_Start, strDbType)
                ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then
                    ' .Date strips the 00:00 and 23:59 times set above, so the Access helpers
                    ' receive whole dates.
                    Return DalModuleFunction.SP_ApplyLeaveGroup_Assign(DalModuleFunction.strConstring, strEmpId, intGrpId, dt_Start.Date, dt_End.Date, strDbType)
                ElseIf strMasterTag.ToUpper = "ATTENDANCE_PROCESS_BYID" Then
                    ' Convert.ToInt32 requires strEmpId to be numeric for this tag. Otherwise it
                    ' throws, and the Catch below rethrows it.
                    Return DalModuleFunction.Attendance_Process_ByTransaction(DalModuleFunction.strConstring, Convert.ToInt32(strEmpId), dt_Start.Date)
                ElseIf strMasterTag.ToUpper = "LEAVEGROUP_REMOVE" Then
                    ' strEmpId names the table joined to emp_leave. Rows are removed for the given
                    ' leave group whose for_year equals dt_Start, formatted by the default
                    ' Date-to-string conversion.
                    SQL = "delete a.* from emp_leave a inner join " & QuoteAccessTableName(strEmpId) & " b on (a.employee_id=b.emp_id) where a.leave_group=" & intGrpId & " and for_year=cdate('" & dt_Start & "')"
                    InitializeCommand(strDbType)
                    ' Reports success only when the execute returns a non-zero result.
                    Return (ExecuteStoredProcedure(strDbType) <> 0)
                ElseIf strMasterTag.ToUpper = "LEAVEGROUP_NEW" Then
                    Return DalModuleFunction.SP_ApplyLeaveGroup(DalModuleFunction.strConstring, strEmpId, intGrpId, dt_Start.Date, dt_End.Date, strDbType)
                ElseIf strMasterTag.ToUpper = "LEAVEGROUP_OVERRIDE" Then
                    Return DalModuleFunction.SP_ApplyLeaveGroup_Overide(DalModuleFunction.strConstring, strEmpId, intGrpId, dt_Start.Date, dt_End.Date, strDbType)
                End If
            Else
                Dim strMsg As String
                ' Builds d-M-yyyy H:m:s text without zero padding. For example, 5 Jan 2024
                ' 00:00:00 gives "5-1-2024 0:0:0" and the adjusted end 31 Jan gives "31-1-2024
                ' 23:59:0". These strings, not Date values, are passed as the TimeStamp and Date
                ' parameters below.
                strMsg = dt_Start.Day.ToString & "-" & dt_Start.Month.ToString & "-" & dt_Start.Year.ToString & " " & dt_Start.Hour.ToString & ":" & dt_Start.Minute.ToString & ":" & dt_Start.Second.ToString
                strStart = strMsg

                strMsg = dt_End.Day.ToString & "-" & dt_End.Month.ToString & "-" & dt_End.Year.ToString & " " & dt_End.Hour.ToString & ":" & dt_End.Minute.ToString & ":" & dt_End.Second.ToString

                strEnd = strMsg

                If strMasterTag.ToUpper = "DELETEPUNCH_EMPWISE" Then
                    ' CInt throws on a non-numeric id, so these two tags need a single numeric
                    ' employee id.
                    intEmpID = CInt(strEmpId)
                    SQL = "sp_Delete_Punch_EmpWise"
                    InitializeCommand(strDbType)
                    AddParameter("@intEmpId", OracleDbType.Int32, 32, intEmpID, ParameterDirection.Input)
                    AddParameter("@dt_Start", OracleDbType.TimeStamp, 16, strStart, ParameterDirection.Input)
                    AddParameter("@dt_End", OracleDbType.TimeStamp, 16, strEnd, ParameterDirection.Input)
                ElseIf strMasterTag.ToUpper = "INSERTPUNCH_EMPWISE" Then
                    intEmpID = CInt(strEmpId)
                    SQL = "sp_Insert_Punch_EmpWise"
                    InitializeCommand(strDbType)
                    AddParameter("@intEmpId", OracleDbType.Int32, 32, intEmpID, ParameterDirection.Input)
                    AddParameter("@dt_Start", OracleDbType.TimeStamp, 16, strStart, ParameterDirection.Input)
                    AddParameter("@dt_End", OracleDbType.TimeStamp, 16, strEnd, ParameterDirection.Input)

                ElseIf strMasterTag.ToUpper = "PUNCH_FROM_TEXT" Then
                    SQL = "sp_ImportPunchFromText"
                    InitializeCommand(strDbType)
                    ' Declared as Date rather than TimeStamp, so the database side decides how the
                    ' time part of these strings is treated.
                    AddParameter("@dt_Start", OracleDbType.Date, 16, strStart, ParameterDirection.Input)
                    AddParameter("@dt_End", OracleDbType.Date, 16, strEnd, ParameterDirection.Input)
                ElseIf strMasterTag.ToUpper = "CALCULATE_SALARY" Then
                    SQL = "sp_Calculate_Salary"
                    InitializeCommand(strDbType)
                    ' Only the start of the range and the employee filter are sent for salary
                    ' calculation. dt_End is not passed.
                    AddParameter(":strStart", OracleDbType.Date, 16, strStart, ParameterDirection.Input)
                    AddParameter(":strEmpId", OracleDbType.Varchar2, 30, strEmpId, ParameterDirection.Input)
                ElseIf strMasterTag.ToUpper = "DELETE_DUPLICATE_PUNCH" Then
                    SQL = "SP_Delete_Duplicate_Punch"
                    InitializeCommand(strDbType)
                    AddParameter(":dt_Start", OracleDbType.TimeStamp, 16, strStart, ParameterDirection.Input)
                    AddParameter(":dt_End", OracleDbType.TimeStamp, 16, strEnd, ParameterDirection.Input)
                    ' Emp_Id 0 with the filter in strEmpId means employee-wide. The EMPWISE tag
                    ' below swaps them, sending the id in Emp_Id and an empty filter.
                    AddParameter(":Emp_Id", OracleDbType.Int32, 30, 0, ParameterDirection.Input)
                    AddParameter(":strEmpId", OracleDbType.Varchar2, 30, strEmpId, ParameterDirection.Input)
                ElseIf strMasterTag.ToUpper = "DELETE_DUPLICATE_PUNCH_EMPWISE" Then
                    SQL = "SP_Delete_Duplicate_Punch"
                    InitializeCommand(strDbType)
                    AddParameter(":dt_Start", OracleDbType.TimeStamp, 16, strStart, ParameterDirection.Input)
                    AddParameter(":dt_End", OracleDbType.TimeStamp, 16, strEnd, ParameterDirection.Input)
                    AddParameter(":Emp_Id", OracleDbType.Int32, 30, strEmpId, ParameterDirection.Input)
                    AddParameter(":strEmpId", OracleDbType.Varchar2, 30, "", ParameterDirection.Input)

                ElseIf strMasterTag.ToUpper = "DROP_ALL_TEMP_TABLE" Then
                    SQL = "sp_Drop_TempTable"
                    InitializeCommand(strDbType)
                ElseIf strMasterTag.ToUpper = "LEAVEPROCESS" Then
                    SQL = "SP_LeaveCarryForward"
                    InitializeCommand(strDbType)
                    AddParameter(":dt_Start", OracleDbType.TimeStamp, 16, strStart, ParameterDirection.Input)
                    AddParameter(":Emp_Id", OracleDbType.Varchar2, 100, strEmpId, ParameterDirection.Input)
                ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then
                    ' Unlike the SQL Server branch, plain LEAVEGROUP here calls
                    ' SP_ApplyLeaveGroup, not the assign variant.
                    SQL = "SP_ApplyLeaveGroup"
                    InitializeCommand(strDbType)
                    AddParameter(":Emp_Id", OracleDbType.Varchar2, 100, strEmpId, ParameterDirection.Input)
                    AddParameter(":intGrpId", OracleDbType.Int32, 100, intGrpId, ParameterDirection.Input)
                    AddParameter(":dt_Start", OracleDbType.TimeStamp, 16, strStart, ParameterDirection.Input)
                    AddParameter(":dt_End", OracleDbType.TimeStamp, 16, strEnd, ParameterDirection.Input)
                ElseIf strMasterTag.ToUpper = "PUNCH_CORRECTION" Or strMasterTag.ToUpper = "TEMP_USER_ACCESS" Then
                    ' Two tags share one procedure, and the tag text is passed so the procedure
                    ' knows which table to create.
                    SQL = "SP_CreateTable"
                    InitializeCommand(strDbType)
                    AddParameter(":strMasterTag", OracleDbType.Varchar2, 100, strMasterTag, ParameterDirection.Input)
                    AddParameter(":Emp_Id", OracleDbType.Varchar2, 100, strEmpId, ParameterDirection.Input)
                ElseIf strMasterTag.ToUpper = "ATTENDANCE_PROCESS_BYID" Then
                    ' Nothing is run for this tag on this database type. It returns success early.
                    Return True
                End If
            End If

            ' Shared exit for every branch that built a command. It executes whatever SQL and
            ' parameters were set above and treats any non-zero return as success.
            Return (ExecuteStoredProcedure(strDbType) <> 0)

        Catch ex As Exception
            ' The new exception keeps the caught message and its inner exception but not the
            ' caught exception itself, so that exception's stack trace is lost to callers.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

End Class
