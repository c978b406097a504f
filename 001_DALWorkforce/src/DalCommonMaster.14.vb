' Builds calendar DataSets for three back ends chosen by a type string. "SQL" runs stored
' procedures through exec text with named parameters, "ACCESS" hands the work to
' DalModuleFunction.GetCalender_Fun and returns its DataSet directly, and any other value calls
' procedures by name with Oracle date parameters and an output ref cursor. GetGridCalender chooses
' its procedure from the shared strMasterTag field, so that field must be set before the call,
' while GetCalender uses fixed names. Both functions set SQL, call InitializeCommand, add
' parameters and then call FillDataSet, in that order.
Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess.Types
Imports System.Data.SqlClient

Partial Public Class DalCommonMaster
    Inherits DALBase

    Public Function GetGridCalender(ByVal start_date As DateTime, ByVal end_date As DateTime, ByVal intEmp_Id As Integer, Optional ByVal strDbType As String = "SQL") As DataSet
        Dim intMonth, intYear, intDay As Integer
        Dim strStartDate, strEndDate As String
        Try
            GetGridCalender = New DataSet
            If strDbType.Trim.ToUpper = "SQL" Then
                ' If strMasterTag matches none of the three tags, SQL is not assigned here and
                ' keeps whatever value it already held.
                If strMasterTag.ToUpper = "LEAVE_CALENDER" Then
                    SQL = "exec SP_Calender_Leave @start_date, @end_date,@intEmp_Id"
                ElseIf strMasterTag.ToUpper = "SHIFT_CALENDER" Then
                    SQL = "exec SP_Calender_Shift  @start_date, @end_date,@intEmp_Id"
                ElseIf strMasterTag.ToUpper = "ROSTER_DETAILS" Then
                    SQL = "exec [SP_Calender_RosterDetail]  @start_date, @end_date,@intEmp_Id"
                End If
                InitializeCommand(strDbType)

                ' SQL Server matches these parameters by name, so they can be added in a different
                ' order from the exec text.
                AddParameter("@intEmp_Id", SqlDbType.Int, 32, intEmp_Id)
                AddParameter("@start_date", SqlDbType.DateTime, 16, start_date)
                AddParameter("@end_date", SqlDbType.DateTime, 16, end_date)
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                If strMasterTag.ToUpper = "LEAVE_CALENDER" Then

                    ' All three tags make the same call and pass the tag through, and Exit
                    ' Function skips the FillDataSet call below.
                    GetGridCalender = DalModuleFunction.GetCalender_Fun(DalModuleFunction.strConstring, strMasterTag, start_date, end_date, strDbType, intEmp_Id)
                    Exit Function

                ElseIf strMasterTag.ToUpper = "SHIFT_CALENDER" Then

                    GetGridCalender = DalModuleFunction.GetCalender_Fun(DalModuleFunction.strConstring, strMasterTag, start_date, end_date, strDbType, intEmp_Id)
                    Exit Function
                ElseIf strMasterTag.ToUpper = "ROSTER_DETAILS" Then

                    GetGridCalender = DalModuleFunction.GetCalender_Fun(DalModuleFunction.strConstring, strMasterTag, start_date, end_date, strDbType, intEmp_Id)
                    Exit Function
                End If

            Else

                If strMasterTag.ToUpper = "LEAVE_CALENDER" Then
                    SQL = "SP_Calender_Leave"
                ElseIf strMasterTag.ToUpper = "SHIFT_CALENDER" Then
                    SQL = "SP_Calender_Shift"
                ElseIf strMasterTag.ToUpper = "ROSTER_DETAILS" Then
                    SQL = "SP_Calender_RosterDetail"
                End If
                InitializeCommand(strDbType)

                intMonth = start_date.Month
                intDay = start_date.Day
                intYear = start_date.Year
                strStartDate = intDay.ToString & "-" & intMonth.ToString & "-" & intYear.ToString
                intMonth = end_date.Month
                intDay = end_date.Day
                intYear = end_date.Year
                strEndDate = intDay.ToString & "-" & intMonth.ToString & "-" & intYear.ToString

                ' Passing .Date drops the time of day, so a start value at 14:30 is sent as
                ' midnight of that same day.
                AddParameter("strStart", OracleDbType.Date, 16, start_date.Date, ParameterDirection.Input)
                AddParameter("strEnd", OracleDbType.Date, 16, end_date.Date, ParameterDirection.Input)
                AddParameter("intEmp_Id", OracleDbType.Int32, 32, intEmp_Id, ParameterDirection.Input)
                ' The output ref cursor carries the procedure's rows for FillDataSet to read in
                ' this branch.
                AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)
            End If
            ' Only the SQL and Oracle branches reach this call, and they load their rows into a
            ' table named "GridCalender".
            FillDataSet(GetGridCalender, "GridCalender", strDbType)
        Catch ex As Exception
            ' The new exception keeps the original message and the original's inner exception, but
            ' not the caught exception itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function GetCalender(ByVal dt_Start As DateTime, ByVal dt_End As DateTime, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            GetCalender = New DataSet
            If strDbType.Trim.ToUpper = "SQL" Then

                SQL = "exec SP_Calender @dt_Start, @dt_End"
                InitializeCommand(strDbType)

                AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then

                ' The Access path passes the fixed name "SP_CALENDER" and an employee id of 0,
                ' because this query has no employee filter.
                GetCalender = DalModuleFunction.GetCalender_Fun(DalModuleFunction.strConstring, "SP_CALENDER", dt_Start, dt_End, strDbType, 0)
                Exit Function
            Else

                SQL = "sp_Calender"
                InitializeCommand(strDbType)

                ' Unlike GetGridCalender, these Oracle dates are passed with their time part
                ' unchanged.
                AddParameter("dt_Start", OracleDbType.Date, 16, dt_Start, ParameterDirection.Input)
                AddParameter("dt_End", OracleDbType.Date, 16, dt_End, ParameterDirection.Input)

                AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)
            End If
            ' The rows go into a table named "Calender", which callers must use when they read the
            ' result.
            FillDataSet(GetCalender, "Calender", strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
