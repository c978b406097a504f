Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Data.OleDB
Imports System.Math
Imports System.Data.Odbc
Imports Oracle.DataAccess.Client

Partial Module DalModuleFunction

    Function sp_CheckExistDate(connectionString As String, intTranId As Integer, strEmpId As String, _
                               Optional dt_Start As Date = Nothing, Optional dt_End As Date = Nothing, Optional strDbType As String = "ACCESS") As DataSet
        Dim Transc As OleDbTransaction
        Dim dt_Att As New DataSet
        Dim dt_Now As Date = Now.Date
        Using connection As New OleDbConnection(connectionString)
            Dim command As New OleDbCommand
            Try
                connection.Open()
                Transc = connection.BeginTransaction
                command.Connection = connection
                command.Transaction = Transc

                ' Only the employee id is bound as a positional "?" parameter; the two dates go
                ' into the text through the default Date-to-String conversion and are parsed back
                ' by Access cdate.
                command.CommandText = "select * from emp_compoffdays where Emp_id = ? and Att_month between cdate('" & dt_Start & "') and cdate('" & dt_End & "')"
                ' The same command object is reused for all three queries, so parameters are
                ' cleared before each one; otherwise the earlier employee id would stay in the
                ' collection and the positional count would no longer match.
                command.Parameters.Clear()
                command.Parameters.AddWithValue("@Emp_id", strEmpId.ToString)
                ' Each query repeats the same pair: InitializeDataAdapter with the current
                ' command, then a Fill into a new named table of dt_Att on the shared
                ' AccessDataAdapter.
                InitializeDataAdapter(command, "ACCESS")
                AccessDataAdapter.Fill(dt_Att, "Attendance_info")

                ' This query takes attendance rows in the same date window for the employee,
                ' leaving out rows whose work_id is 1004 or 1010.
                command.CommandText = "select * from FinalDay_Attendance where Att_month between cdate('" & dt_Start & "') and cdate('" & dt_End & "') and work_id not in (1004,1010) and Emp_id=? "
                command.Parameters.Clear()
                command.Parameters.AddWithValue("@Emp_id", strEmpId.ToString)
                InitializeDataAdapter(command, "ACCESS")
                AccessDataAdapter.Fill(dt_Att, "Attendance_info1")

                ' This is an overlap test rather than containment: with a window of 10–20, a leave
                ' from 18 to 25 matches because 18 <= 20 and 25 >= 10. The row whose id equals
                ' intTranId is left out of the result.
                command.CommandText = "select * from emp_leave_entry where id<>" & intTranId.ToString & " and employee_id = ? and (leave_from <= cdate('" & dt_End & "') and leave_till >= cdate('" & dt_Start & "')) "
                command.Parameters.Clear()
                command.Parameters.AddWithValue("@employee_id", strEmpId.ToString)
                InitializeDataAdapter(command, "ACCESS")
                AccessDataAdapter.Fill(dt_Att, "Attendance_info2")

            Catch ex As Exception
                ' Transc has no initial value, so if Open fails it is still Nothing; the check
                ' avoids a second exception before the original one is rethrown.
                If Transc IsNot Nothing Then Transc.Rollback()
                Throw
            End Try
        End Using
        ' The result holds up to three tables: Attendance_info for comp-off days, Attendance_info1
        ' for attendance and Attendance_info2 for overlapping leaves.
        Return dt_Att
    End Function

    Function sp_SpecialHolidayEntry(connectionString As String, ByRef strEmpTable As String, intHolidayId As String, strRemarks As String, intUserID As Integer, Optional strDbType As String = "ACCESS") As DataSet
        Dim Transc As OleDbTransaction
        Dim dt_Att As New DataSet
        Dim dt_Now As Date = Now.Date
        Using connection As New OleDbConnection(connectionString)
            Dim command As New OleDbCommand
            Try
                connection.Open()
                Transc = connection.BeginTransaction
                command.Connection = connection
                command.Transaction = Transc
                ' Every work table gets its own Create_RandomTableName call plus a suffix, so
                ' concurrent calls do not share tables. All seven are dropped just before the
                ' commit.
                Dim tempTable As String = Create_RandomTableName() & "_TempEmpRule"
                Dim strTabTemp3 As String = Create_RandomTableName() & "_TempNotAllowed"
                Dim strTabTemp As String = Create_RandomTableName() & "_TempInGroup "
                Dim strTabTemp1 As String = Create_RandomTableName() & "_TempAlreadyTaken"
                Dim strTabTemp2 As String = Create_RandomTableName() & "_TempExceeded"
                Dim strTabLast As String = Create_RandomTableName() & "_TempLastQry"
                Dim intYear As Integer = 0
                Dim strEmpHoliday As String = Create_RandomTableName() & "_TempEmpHCount"

                'first find whether each employee is allowed a special holiday or not
                command.CommandText = "select a.emp_id,iif(isnull(c.rule_id),38,c.rule_id) as RuleId,iif(isnull(c.applied),0,c.applied) as Applied,iif(isnull(c.time_value),0,c.time_value) as Allowed,clng(?) as HolidayId,b.holiday_group into " & tempTable & " from ((" & strEmpTable & " a inner join employees b on (a.emp_id=b.employee_id)) left join category_master_tra c on (b.category_id=c.id and c.rule_id=38))"
                command.Parameters.Clear()
                command.Parameters.AddWithValue("@HolidayId", intHolidayId.ToString)
                command.ExecuteNonQuery()

                command.Parameters.Clear()
                ' The rejections are peeled off in stages. Each stage copies the matching rows
                ' into its own reason table and then deletes them from tempTable, so an employee
                ' gets only the first reason that applies.
                command.CommandText = "select emp_id,HolidayId,'Special holiday not allowed' as Result into " & strTabTemp3 & " from " & tempTable & " where Allowed=0;"
                command.ExecuteNonQuery()

                ' Rows with Applied=0 and a nonzero Allowed are removed here without a reason row.
                ' They are therefore neither inserted nor listed among the rejections.
                command.CommandText = "delete from " & tempTable & " where (Allowed=0 or Applied=0);"
                command.ExecuteNonQuery()

                command.CommandText = "select emp_id,HolidayId,'Already in holiday group' as Result into " & strTabTemp & " from " & tempTable & " a inner join holidaygroup_master b on (a.holiday_group=b.id and a.HolidayId=b.holiday_id);"
                command.ExecuteNonQuery()

                ' Access needs the "delete a.* ... inner join" form to delete from one table
                ' through a join. The join here repeats the one used in the select just before it.
                command.CommandText = "delete a.* from " & tempTable & " a inner join holidaygroup_master b on (a.holiday_group=b.id and a.HolidayId=b.holiday_id);"
                command.ExecuteNonQuery()

                ' This stage rejects employees who already have a SpecialHolidayEntry row for this
                ' same holiday.
                command.CommandText = "select emp_id,HolidayId,'Already applied same holiday' as Result into " & strTabTemp1 & " from " & tempTable & " a inner join SpecialHolidayEntry b on (a.emp_id=b.employee_id and a.HolidayId=b.holiday_id);"
                command.ExecuteNonQuery()

                command.CommandText = "delete a.* from " & tempTable & " a inner join SpecialHolidayEntry b on (a.emp_id=b.employee_id and a.HolidayId=b.holiday_id);"
                command.ExecuteNonQuery()

                command.CommandText = "select year(holiday_date) from holiday_master where id=clng(?);"
                command.Parameters.Clear()
                command.Parameters.AddWithValue("@HolidayId", intHolidayId.ToString)
                ' The year of the target holiday bounds the per-employee count built next.
                intYear = command.ExecuteScalar

                command.Parameters.Clear()
                ' The inner joins mean that only employees with at least one special holiday in
                ' that year get a row here. The iif expression is never null, so count counts
                ' every joined entry.
                command.CommandText = "select a.emp_id,count(iif(isnull(b.holiday_id),0,b.holiday_id)) as Taken into " & strEmpHoliday & " from ((" & tempTable & "  a inner join SpecialHolidayEntry b on (a.emp_id=b.employee_id)) inner join holiday_master c on (b.holiday_id=c.id and year(c.holiday_date)=" & intYear.ToString & " ) ) group by a.emp_id;"
                command.ExecuteNonQuery()

                ' For example, with Allowed 2 and Taken 2 the test 2 <= 2 holds and the employee
                ' is rejected. With Taken 1 the employee stays. Employees with no row in
                ' strEmpHoliday are never rejected at this stage.
                command.CommandText = "select a.emp_id,a.HolidayId,'Exceeded with allowed' as Result into " & strTabTemp2 & " from " & tempTable & " a inner join " & strEmpHoliday & " b on (a.emp_id=b.emp_id and a.Allowed<=b.Taken and a.Applied=1);"
                command.ExecuteNonQuery()

                command.CommandText = "delete a.* from " & tempTable & " a inner join " & strEmpHoliday & "  b on (a.emp_id=b.emp_id and a.Allowed<=b.Taken and a.Applied=1);"
                command.ExecuteNonQuery()

                ' All four reason tables have the same columns in the same order (emp_id,
                ' HolidayId, Result), which the union needs. The union also drops exact duplicate
                ' rows.
                command.CommandText = "select m.* into " & strTabLast & " from (select * from " & strTabTemp3 & " union select * from " & strTabTemp & " union select * from " & strTabTemp1 & " union select * from " & strTabTemp2 & ") m;"
                command.ExecuteNonQuery()

                ' Whatever is left in tempTable is inserted as approved ('A') with intUserID as
                ' the approver. Single quotes in the remarks are doubled so the literal stays
                ' valid. The holiday id is the only "?" in this statement.
                command.CommandText = "insert into SpecialHolidayEntry (employee_id,holiday_id,is_approved,approval_id,remarks,Tran_id,request_date,approved_date) select emp_id,clng(?) as HolidayId,'A'," & intUserID.ToString & ",'" & Replace(strRemarks, "'", "''") & "' as remarks ,0,Null,Null from " & tempTable & ";"
                command.Parameters.Clear()
                command.Parameters.AddWithValue("@HolidayId", intHolidayId.ToString)
                command.ExecuteNonQuery()

                ' The "saved" list covers every SpecialHolidayEntry row for this holiday whose
                ' employee is not in strTabLast, not only the employees of strEmpTable. The inner
                ' join to category_master_tra drops employees without a matching category. For
                ' row_num, numeric codes are left-padded with zeros to 49 characters so they sort
                ' by value as text: "7" sorts before "12". Non-numeric codes are only trimmed.
                command.CommandText = "select m.* from (select distinct a.employee_id,a.holiday_id,b.employee_code,b.card_no,b.employee_fname+''+iif(isnull(b.employee_lname),'',b.employee_lname) as emp_name,c.name as depart,d.name as design,e.name as branch,f.name as category,format(g.holiday_date,'dd-mm-yyyy') as join_date,'Save Successfully' as status,iif(isnumeric(trim(b.employee_code))=True, right(String(49,'0') + b.employee_code,49),trim(b.employee_code)) as row_num from (((((SpecialHolidayEntry a inner join employees b on (a.employee_id=b.employee_id and a.holiday_id=clng(?))) left join emp_common_master c on (b.department_id=c.id and c.tag_type ='DEPARTMENT')) left join emp_common_master d on (b.designation_id=d.id and d.tag_type ='DESIGNATION')) left join branch_master e on (b.branch_id=e.id)) inner join category_master_tra f on (b.category_id=f.id)) left join holiday_master g on (a.holiday_id=g.id) ) m where m.employee_id not in (select emp_id from " & strTabLast & ") order by row_num;"
                command.Parameters.Clear()
                command.Parameters.AddWithValue("@HolidayId", intHolidayId.ToString)
                InitializeDataAdapter(command, "ACCESS")
                AccessDataAdapter.Fill(dt_Att, "Attendance_info")
                ' The next query has no "?", so the holiday parameter is removed before it runs.
                command.Parameters.Clear()

                ' The rejected list reads from strTabLast, and its status column is the reason
                ' text written at each stage.
                command.CommandText = "select m.* from (select distinct a.emp_id,b.employee_code,b.card_no,b.employee_fname +''+iif(isnull(b.employee_lname),'',b.employee_lname) as emp_name,c.name as depart,d.name as design,e.name as branch,f.name as category,format(g.holiday_date,'dd-mm-yyyy') as join_date,a.Result as status,iif(isnumeric(trim(b.employee_code))=True, right(String(49,'0') + b.employee_code,49),trim(b.employee_code)) as row_num from (((((" & strTabLast & " a inner join employees b on (a.emp_id=b.employee_id)) left join emp_common_master c on (b.department_id=c.id and c.tag_type='DEPARTMENT')) left join emp_common_master d on (b.designation_id=d.id and d.tag_type ='DESIGNATION')) left join branch_master e on (b.branch_id=e.id)) inner join category_master_tra f on (b.category_id=f.id)) left join holiday_master g on (a.HolidayId=g.id))m order by m.row_num;"
                InitializeDataAdapter(command, "ACCESS")
                AccessDataAdapter.Fill(dt_Att, "Attendance_info1")
                ' The work tables are dropped inside the transaction before the commit. A failure
                ' here rolls back the insert as well.
                For Each strDropTab As String In New String() {tempTable, strTabTemp3, strTabTemp, strTabTemp1, strTabTemp2, strTabLast, strEmpHoliday}
                    command.CommandText = "drop table " & strDropTab
                    command.ExecuteNonQuery()
                Next
                Transc.Commit()
                Return dt_Att
            Catch ex As Exception
                If Transc IsNot Nothing Then Transc.Rollback()
                Throw
            End Try
        End Using
        Return dt_Att
    End Function
    Function sp_GetSalaryAfterCalculation(connectionString As String, strEmpId As String, Optional dt_Start As Date = Nothing, Optional strDbType As String = "ACCESS") As DataSet
        Dim Transc As OleDbTransaction
        Dim dt_Att As New DataSet
        Dim dt_Now As Date = Now.Date
        Using connection As New OleDbConnection(connectionString)
            Dim command As New OleDbCommand
            Try
                connection.Open()
                Transc = connection.BeginTransaction
                command.Connection = connection
                command.Transaction = Transc
                Dim strTabTemp1 As String = Create_RandomTableName() & "_TempEarning"
                Dim strTabTemp2 As String = Create_RandomTableName() & "_TempDeduction"
                ' Here strEmpId is used as a table name with an emp_id column, not as an employee
                ' id. Each allowance value is treated as 0 when null and rounded before summing.
                ' The sum covers every month_date row in emp_allowance_tra, because only the final
                ' query filters by month.
                command.CommandText = "SELECT b.employee_id,sum( round(iif(isnull(b.alw_value),0,b.alw_value),0) ) AS earning into " & strTabTemp1 & " from ((" & strEmpId & " AS a INNER JOIN emp_allowance_tra AS b ON (a.emp_id=b.employee_id)) INNER JOIN allowance_master AS c ON (b.alw_id =c.id AND c.tag_type = 'E')) GROUP BY b.employee_id;"
                command.ExecuteNonQuery()

                ' This query uses the same aggregation as the earnings query, over deductions
                ' (tag_type 'D') instead.
                command.CommandText = "SELECT b.employee_id,sum( round(iif(isnull(b.alw_value),0,b.alw_value),0) ) AS deduction into " & strTabTemp2 & "  FROM ((" & strEmpId & " AS a INNER JOIN emp_allowance_tra AS b ON (a.emp_id=b.employee_id)) INNER JOIN allowance_master AS c ON (b.alw_id =c.id AND c.tag_type = 'D')) GROUP BY b.employee_id;"
                command.ExecuteNonQuery()

                ' The WHERE on i.month_date removes employees with no emp_working_tra row for that
                ' month, even though the join is an outer join. Distinct collapses the
                ' one-row-per-allowance fan-out from the join to b. The yyyy-MM-dd format gives
                ' cdate an unambiguous date. For example, earning 15000 and deduction 1200 give a
                ' net_salary of 13800.
                command.CommandText = "select m.* from (SELECT distinct b.month_date, a.employee_id, a.employee_code, a.card_no, a.employee_fname + ' ' + a.employee_lname AS employee_name, c.name AS Branch, d.name AS Designation, e.name AS Department, i.tot_present + i.tot_leave + i.tot_holiday + i.tot_weeklyoff + i.total_od + iif(ISNULL(i.extra_days), 0,i.extra_days) AS paid_days,iif(isnull(g.earning), 0,g.earning) AS earning,iif(isnull(h.deduction), 0,h.deduction) AS deduction,iif(isnull(g.earning), 0,g.earning)-iif(isnull(h.deduction),0,h.deduction) AS net_salary,iif(isnumeric(trim(a.Employee_Code))=True, right(String(49,'0')+a.Employee_Code,49),trim(a.Employee_Code))  AS row_num FROM (((((((((" & strEmpId & "  AS emp INNER JOIN employees AS a ON (emp.emp_id=a.employee_id)) INNER JOIN emp_allowance_tra AS b ON (a.employee_id=b.employee_id)) INNER JOIN branch_master AS c ON (c.id= a.branch_id)) INNER JOIN emp_common_master AS d ON (d.id= a.designation_id and d.tag_type='designation')) INNER JOIN emp_common_master AS e ON (e.id=a.department_id and e.tag_type='department')) INNER JOIN allowance_master AS f ON (f.id = b.alw_id)) LEFT OUTER JOIN " & strTabTemp1 & " AS g ON (g.employee_id=a.employee_id)) LEFT OUTER JOIN " & strTabTemp2 & "  AS h ON (h.employee_id=a.employee_id)) LEFT OUTER JOIN emp_working_tra AS i ON (i.employee_id= a.employee_id)) where i.month_date=cdate('" & dt_Start.ToString("yyyy-MM-dd") & "') AND b.month_date=cdate('" & dt_Start.ToString("yyyy-MM-dd") & "') ) m ORDER BY row_num"
                InitializeDataAdapter(command, "ACCESS")
                AccessDataAdapter.Fill(dt_Att, "Attendance_info")

                ' The condition 1=2 is never true, so this adds an Attendance_info1 table with one
                ' employee_id column and no rows.
                command.CommandText = "select 0 as employee_id from employees where 1=2"
                InitializeDataAdapter(command, "ACCESS")
                AccessDataAdapter.Fill(dt_Att, "Attendance_info1")
                Return dt_Att
            Catch ex As Exception
                If Transc IsNot Nothing Then Transc.Rollback()
                Throw
            End Try
        End Using
        Return dt_Att
    End Function
    Function sp_Get_Emp_Earning_Deduction(connectionString As String, strEmpId As String, Optional strTag As String = "", Optional strDbType As String = "ACCESS") As DataSet
        Dim Transc As OleDbTransaction
        Dim dt_Att As New DataSet
        Dim dt_Now As Date = Now.Date
        Using connection As New OleDbConnection(connectionString)
            Dim command As New OleDbCommand
            Try
                connection.Open()
                Transc = connection.BeginTransaction
                command.Connection = connection
                command.Transaction = Transc


                ' The match is exact and case-sensitive: only "EARNING" selects the 'E' rows, and
                ' any other value, including the default "", selects the 'D' rows.
                If strTag = "EARNING" Then
                    command.CommandText = "select a.alw_id,a.alw_name,'Earning' as alw_nature,a.alw_amount,round(iif(isnull(a.alw_value),0,a.alw_value),0) as alw_value,b.disp_pos from (emp_allowance_tra a inner join allowance_master b on (a.alw_id=b.id)) where a.alw_nature='E' and a.employee_id=? "
                Else
                    command.CommandText = "select a.alw_id,a.alw_name,'Deduction' as alw_nature,a.alw_amount,round(iif(isnull(a.alw_value),0,a.alw_value),0) as alw_value,b.disp_pos from (emp_allowance_tra a inner join allowance_master b on (a.alw_id=b.id)) where a.alw_nature='D' and a.employee_id=? "
                End If
                command.Parameters.AddWithValue("@employee_id", strEmpId.ToString)
                InitializeDataAdapter(command, "ACCESS")
                AccessDataAdapter.Fill(dt_Att, "Attendance_info")
                Return dt_Att
            Catch ex As Exception
                ' This Catch does not rethrow. After a rollback the caller gets dt_Att as it
                ' stands, which may have no tables.
                If Transc IsNot Nothing Then Transc.Rollback()
            End Try
        End Using
        Return dt_Att
    End Function
    Function MySp_Leave_BackupEmp_Detail(connectionString As String, ByVal dt_Start As Date, ByVal dt_End As Date, _
        ByVal leave_id As String, ByVal Emp_TableNm As String, Optional strDbType As String = "ACCESS") As DataSet
        Dim AccessDataTable As New DataSet

        Dim Transc As OleDbTransaction
        Dim emp_tbl As String = Create_RandomTableName() & "_Emp"
        Dim empleave_tbl As String = Create_RandomTableName() & "_EmpLeave"
        Using connection As New OleDbConnection(connectionString)
            Dim cmd As New OleDbCommand
            cmd.Connection = connection
            Try
                connection.Open()
                Transc = connection.BeginTransaction
                cmd.Connection = connection
                cmd.Transaction = Transc

                ' OleDb binds parameters by position, so these two stay on cmd for the final
                ' query, where the start date appears before the end date.
                cmd.Parameters.Add("@dt_Start", OleDbType.Date, 10).Value = dt_Start
                cmd.Parameters.Add("@dt_End", OleDbType.Date, 10).Value = dt_End

                ' This copies the caller's employee table, which must have an emp_id column, into
                ' a work table within the transaction.
                cmd.CommandText = " select * into " & emp_tbl & " from " & Emp_TableNm & ""
                cmd.ExecuteNonQuery()


                ' A separate command keeps the leave-id parameters out of cmd's parameter
                ' collection, which must hold only the two dates.
                Using leaveCmd As New OleDbCommand()
                    leaveCmd.Connection = connection
                    leaveCmd.Transaction = Transc
                    ' A list such as "3, 5" becomes two trimmed parameters, "3" and "5", with the
                    ' placeholder text "?,?". There is one "?" per list entry.
                    Dim leaveIds() As String = leave_id.Split(","c)
                    Dim placeholders(leaveIds.Length - 1) As String
                    For i As Integer = 0 To leaveIds.Length - 1
                        placeholders(i) = "?"
                        leaveCmd.Parameters.AddWithValue("@leave_id" & i.ToString, leaveIds(i).Trim())
                    Next
                    leaveCmd.CommandText = "select id into " & empleave_tbl & " from  emp_common_master where id in(" & String.Join(",", placeholders) & ")"
                    leaveCmd.ExecuteNonQuery()
                End Using

                ' Only approved leaves ('A') whose leave_id is in the list are returned. With
                ' Access, "+" yields null when any operand is null, so when no backup employee is
                ' joined the whole name is null and the reason column shows 'N/A'. The rows are
                ' ordered by leave start date.
                cmd.CommandText = "select d.Employee_Code as [Employee Code],d.employee_fname+' '+iif(isnull(d.employee_lname),'',d.employee_lname) as [Employee Name],f.name as [Branch]," & _
                    "g.name as [Department],h.name as [Designation], d.machine_no as [Machine No]," & _
                    "i.company_nm as [Company Name],a.employee_id,year(a.leave_from) as [year],a.leave_id,a.leave_status," & _
                    "format(a.leave_from,'dd/mm/yyyy') as FromDate,format(a.leave_till,'dd/mm/yyyy') as ToDate,j.disp_name," & _
                    "iif(isnull( (k.employee_fname+' '+iif(isnull(k.employee_lname),'',k.employee_lname))) ,'N/A',(k.employee_fname+' '+iif(isnull(k.employee_lname),'',k.employee_lname))) as reason,iif(isnumeric(trim(d.employee_code))=True, right(String(49,'0') + d.Employee_Code,49),trim(d.employee_code)) as row_num " & _
                    "from (((((((((emp_leave_entry a inner join " & emp_tbl & " b" & _
                    " on (a.employee_id=b.emp_id and a.is_approved='A')) inner join " & empleave_tbl & " c on (c.id=a.leave_id))" & _
                    " inner join employees d on (b.emp_id=d.employee_id)) inner join branch_master f on (d.branch_id=f.id))" & _
                    " inner join emp_common_master g on (d.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (d.designation_id=h.id and h.tag_type='designation'))" & _
                    " inner join company_detail i on (d.comp_id=i.id)) left outer join emp_common_master j on (a.leave_id=j.id))" & _
                    " left join employees k on (a.backup_emp=k.employee_id))" & _
                    " where cdate(a.leave_from) between cdate(@dt_Start) and cdate(@dt_End) order by cdate(a.leave_from)"

                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(AccessDataTable, "Emp_Leave")

                Return AccessDataTable

            Catch ex As Exception
                Throw
            Finally
                ' The rollback sits in Finally, so it runs after a successful return as well as
                ' after an error, and nothing done in this transaction is committed.
                If Transc IsNot Nothing Then Transc.Rollback()
                ' Drop_Table runs on every exit after the rollback, using the module-level
                ' strConstring and the caller's Emp_TableNm.
                Drop_Table(strConstring, Emp_TableNm)
            End Try


        End Using
        Return AccessDataTable
    End Function


End Module
