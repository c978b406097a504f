' These routines run Access-dialect SQL through OleDb against a caller-built table of employee ids
' (strTableName or Emp_TableNm), joined to the leave, attendance and master tables. Each one
' passes that id table to Drop_Table in its Finally block, so the caller must create it before
' every call and cannot reuse it afterwards. The two leave routines run all their statements in
' one transaction, and on failure they roll back, show the error in a message box and return
' False. The two monthly routines fill a "Salary_Report" table through InitializeDataAdapter and
' the shared AccessDataAdapter. None of them reads strDbType.
Imports System.Data.OleDb
Partial Module DalModuleFunction

    ''' <summary>
    ''' Builds the next year's leave rows for every employee id in strTableName. Each row's opening
    ''' and balance is the group's current allowance plus the carried amount. Scratch tables are
    ''' dropped before the commit and strTableName at the end, and True is returned only after the
    ''' commit succeeds.
    ''' </summary>
    Public Function SP_LeaveCarryForward(ByVal connectionString As String, ByVal strTableName As String, ByVal dt_process As Date, Optional ByVal strDbType As String = "ACCESS") As Boolean
        ' The result stays False unless every statement and the commit succeed.
        SP_LeaveCarryForward = False
        Using sqlConnection As New OleDbConnection(connectionString)
            Dim mySQLCommand As New OleDbCommand
            ' The transaction starts as Nothing and stays so if Open throws, which is why the
            ' Catch block checks it before rolling back.
            Dim mySQLTrans As OleDbTransaction
            Try
                sqlConnection.Open()
                mySQLTrans = sqlConnection.BeginTransaction
                mySQLCommand.Connection = sqlConnection
                mySQLCommand.Transaction = mySQLTrans
                Dim Group_Start_Month As String = Create_RandomTableName() & "_leavegroup_master"
                ' Keeps the latest start_month of each group id. Later joins on (id, start_month)
                ' use this to read only the newest version of a group: for a group with start
                ' months 2020-01-01 and 2022-01-01, only the 2022 rows are used.
                mySQLCommand.CommandText = "select distinct id,max(start_month) as start_month into " & Group_Start_Month & " from leavegroup_master group by id order by id "
                mySQLCommand.ExecuteNonQuery()
                Dim strcarryforward As String = Create_RandomTableName() & "_carry_forward"
                ' For each employee, group and leave allowed to carry forward, takes the row of
                ' the latest for_year and caps its balance at max_carry_forward. A balance of 12
                ' with a cap of 10 carries 10, and a balance of 4 with a cap of 10 carries 4.
                mySQLCommand.CommandText = "select a.employee_id,a.leave_group,a.leave_id,max(a.balance) as balance,max(b.max_carry_forward) as max_carry_forward,iif(max(b.max_carry_forward)<max(a.balance) , max(b.max_carry_forward) , max(a.balance) ) as carry_forward,cdate('" & dt_process & "') as for_year into " & strcarryforward & " from emp_leave a,leavegroup_master b inner join " & Group_Start_Month & " c on (b.id=c.id and b.start_month=c.start_month) where (a.leave_group=b.id and a.leave_id=b.leave_id and b.carry_forward_alwd='Yes') and a.for_year=(select max(x.for_year) from emp_leave x where x.employee_id=a.employee_id and x.leave_group=a.leave_group and x.leave_id=a.leave_id) and a.employee_id in (select * from " & strTableName & ") group by a.employee_id,a.leave_group,a.leave_id order by a.employee_id"
                mySQLCommand.ExecuteNonQuery()
                Dim strOpening As Object = Create_RandomTableName() & "_opening"
                ' Gives every listed employee the current total_alwd of each leave in their group,
                ' whether or not it carries forward. The inner join on emp_leave means an employee
                ' with no existing emp_leave row for that group gets no opening row.
                mySQLCommand.CommandText = "select a.employee_id,a.leave_group,b.leave_id,max(b.total_alwd) as opening,cdate('" & dt_process & "') as for_year into " & strOpening & " from (( emp_leave a inner join leavegroup_master b on (a.leave_group=b.id and a.leave_id=b.leave_id)   ) inner join " & Group_Start_Month & " c on ( b.id=c.id and b.start_month=c.start_month)) where a.employee_id in (select * from " & strTableName & ") group by a.employee_id,a.leave_group,b.leave_id"

                mySQLCommand.ExecuteNonQuery()

                ' The left join keeps leaves with no carry-forward row and treats the carry as 0.
                ' Opening and balance are allowance plus carry, so an allowance of 15 with 10
                ' carried gives opening 25, balance 25 and carry_forward 10. Rows are matched on
                ' employee_id and leave_id only.
                mySQLCommand.CommandText = "insert into emp_leave (employee_id,leave_group,leave_id,opening,balance,carry_forward,for_year) " _
                & "select a.employee_id,a.leave_group,a.leave_id,(iif(isnull(a.opening),0,a.opening)  +   iif(isnull(b.carry_forward),0,b.carry_forward)) as opening," _
                & "(iif(isnull(a.opening),0,a.opening)  +   iif(isnull(b.carry_forward),0,b.carry_forward)) as balance,iif(isnull(b.carry_forward),0,b.carry_forward) as carry_forward,a.for_year from " & strOpening & " a left  join  " & strcarryforward & " b on (a.employee_id=b.employee_id and a.leave_id=b.leave_id) "
                mySQLCommand.ExecuteNonQuery()

                ' The scratch tables are dropped before Commit. An exception in any earlier
                ' statement skips these drops and goes straight to Catch.
                mySQLCommand.CommandText = "DROP TABLE " & strOpening & ""
                mySQLCommand.ExecuteNonQuery()

                mySQLCommand.CommandText = "DROP TABLE " & strcarryforward & ""
                mySQLCommand.ExecuteNonQuery()

                mySQLCommand.CommandText = "DROP TABLE " & Group_Start_Month & ""
                mySQLCommand.ExecuteNonQuery()


                mySQLTrans.Commit()

                SP_LeaveCarryForward = True
            Catch ex As Exception
                ' Rolling back discards the inserted leave rows, and the function then returns
                ' False.
                If mySQLTrans IsNot Nothing Then mySQLTrans.Rollback()
                MsgBox(ex.Message)
            Finally
                ' Runs on success and on failure, so the id table is always consumed.
                Drop_Table(strConstring, strTableName)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Inserts one emp_leave row for each pair of listed employee (emp_id column) and leave row of
    ''' group Group_Id whose start_month equals dt_start_month. The comma join is a cross product: 3
    ''' employees and 4 leave rows insert 12 rows. Opening and balance take total_alwd (0 when
    ''' null), and carry, previous balance and availed start at 0. If no leave row matches the start
    ''' month, nothing is inserted, but the employees are still moved to the group.
    ''' </summary>
    Public Function SP_ApplyLeaveGroup_Assign(ByVal connectionString As String, ByVal strTableName As String, ByVal Group_Id As Integer, ByVal dt_for_year As Date, ByVal dt_start_month As Date, Optional ByVal strDbType As String = "ACCESS") As Boolean
        SP_ApplyLeaveGroup_Assign = False
        Using sqlConnection As New OleDbConnection(connectionString)
            Dim RowsAffected As Integer
            Dim sqlCommand As New OleDbCommand
            Dim mySQLTrans As OleDbTransaction
            Try
                sqlConnection.Open()
                mySQLTrans = sqlConnection.BeginTransaction
                sqlCommand.Connection = sqlConnection
                sqlCommand.Transaction = mySQLTrans
                sqlCommand.CommandText = "insert into emp_leave (employee_id,leave_group,leave_id,opening,balance,carry_forward,for_year,Previous_Balance,Already_Availed) select a.emp_id as employee_id,b.id as leave_group,b.leave_id,iif(isnull(total_alwd),0,total_alwd) as opening,iif(isnull(total_alwd),0,total_alwd) as balance,0 as carry_forward,Cdate('" & dt_for_year & "') as for_year,0 as Previous_Balance,0 as Already_Availed from " & strTableName & " a,leavegroup_master b where b.id=" & Group_Id.ToString & " and Cdate(start_month)=Cdate('" & dt_start_month & "')"
                RowsAffected = sqlCommand.ExecuteNonQuery()

                ' Points each listed employee at the new group in the same transaction as the
                ' insert, so both take effect together or neither does.
                sqlCommand.CommandText = "update employees a inner join " & strTableName & " b on a.employee_id=b.emp_id set a.leave_group=" & Group_Id.ToString & "  "
                RowsAffected = sqlCommand.ExecuteNonQuery()
                mySQLTrans.Commit()
                SP_ApplyLeaveGroup_Assign = True

            Catch ex As Exception
                If mySQLTrans IsNot Nothing Then mySQLTrans.Rollback()
                MsgBox(ex.Message)
            Finally
                Drop_Table(strConstring, strTableName)
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Returns one row per employee per attendance day between dt_Start and dt_End. On an error the
    ''' message is shown and whatever the DataSet holds is still returned, never Nothing.
    ''' </summary>
    Public Function MySP_MonthlyDetail(ByVal connectionString As String, ByVal Emp_TableNm As String, ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim ds_MonthlyReport As New DataSet
        Dim strEmployeeTable As String = Emp_TableNm
        Using sqlConnection As New OleDbConnection(connectionString)
            Dim Mysqlcommand As New OleDbCommand
            Try
                sqlConnection.Open()
                Mysqlcommand.Connection = sqlConnection
                ' The OleDb provider binds parameters by position, not by name, so these must be
                ' added in the order @dt_start and @dt_end appear in the query text.
                Mysqlcommand.Parameters.Add("@dt_Start", OleDbType.[Date], 10).Value = dt_Start
                Mysqlcommand.Parameters.Add("@dt_End", OleDbType.[Date], 10).Value = dt_End
                ' day_status shows the in time, a carriage return and the out time when minutes
                ' were worked or work_id is 1005; the out time is left blank when it equals the in
                ' time. Otherwise it shows the display name. row_num pads numeric codes with zeros
                ' to 49 characters so "7" sorts before "12", while other codes sort as trimmed
                ' text. The inner joins leave out days whose employee has no matching branch,
                ' department, designation or company.
                Mysqlcommand.CommandText = "select distinct a.emp_id,cdate(Format(a.att_month,'yyyy-MM-dd')) as month_date,Switch (a.tot_min>0 or work_id=1005 ,(Format(a.in_time,'hh:mm')+chr(13)+ iif(a.in_time=a.out_time,'',format(a.out_time,'hh:mm'))),True,iif(isnull(b.disp_name),'',b.disp_name))  as day_status,c.Employee_Code as employee_code, Trim(c.employee_fname) + ' ' + iif(isnull(c.employee_lname),'',Trim(c.employee_lname)) as [Employee Name],Trim(f.name) as  [Branch], Trim(g.name) as  [Department], Trim(h.name) as  [Designation],c.machine_no as [Machine No],Trim(i.company_nm) as [Company Name] ,iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + c.employee_code,49),trim(c.employee_code)) as row_num from ((((((finalday_attendance a  inner join " & strEmployeeTable & " as Emp  on  a.emp_id=emp.emp_id)  inner join emp_common_master b on (a.work_id=b.id and (b.tag_type='LEAVETYPE' or b.tag_type='DAYSTATUS'))) inner join  employees c on a.emp_id=c.employee_id)  inner join branch_master f on c.branch_id=f.id) inner  join emp_common_master g on( c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id where (a.att_month between @dt_start and @dt_end)  order by iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(c.employee_code))"
                InitializeDataAdapter(Mysqlcommand, "ACCESS")
                AccessDataAdapter.Fill(ds_MonthlyReport, "Salary_Report")
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                Drop_Table(strConstring, Emp_TableNm)
            End Try
        End Using
        MySP_MonthlyDetail = ds_MonthlyReport
    End Function

    Public Function MySP_MonthlySummary(ByVal connectionString As String, ByVal Emp_TableNm As String, ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim ds_MonthlyReport As New DataSet
        Dim strEmployeeTable As String = Emp_TableNm
        Using sqlConnection As New OleDbConnection(connectionString)
            Dim Mysqlcommand As New OleDbCommand
            Try
                sqlConnection.Open()
                Mysqlcommand.Connection = sqlConnection
                Mysqlcommand.Parameters.Add("@dt_Start", OleDbType.[Date], 10).Value = dt_Start
                Mysqlcommand.Parameters.Add("@dt_End", OleDbType.[Date], 10).Value = dt_End
                ' Switch returns the first branch that holds. Equal in and out times with name 'P'
                ' give 'MIS'. Work ids 1001–1003 with minutes give 'P/' and the name. Ids
                ' 1004–1005 that are not 'Full Day' give 'P/A'. Other ids that are not 'Full Day'
                ' give 'P/' and the name with minutes, or 'A/' and the name without. Anything else
                ' gives the name alone, so id 1007, not 'Full Day', with 0 minutes shows 'A/' and
                ' the name.
                Mysqlcommand.CommandText = "select distinct a.emp_id,cdate(Format(a.att_month,'yyyy-MM-dd')) as month_date,Switch((a.in_time=a.out_time and b.disp_name='P') , 'MIS',(a.work_id in (1001,1002,1003) and tot_min>0) , 'P/'+iif(isnull(b.disp_name),'',b.disp_name), (a.work_id in (1004,1005) and a.day_status<>'Full Day') ,'P/A' , (a.work_id not in  (1001,1002,1003,1004,1005) and a.day_status<>'Full Day' and tot_min>0) , 'P/'+iif(isnull(b.disp_name),'',b.disp_name) , (a.work_id not in (1001,1002,1003,1004,1005) and  a.day_status<>'Full Day' and tot_min=0) , 'A/'+iif(isnull(b.disp_name),'',b.disp_name) ,True, iif(isnull(b.disp_name),'',b.disp_name)) as day_status,c.Employee_Code as employee_code, Trim(c.employee_fname) + ' ' + iif(isnull(c.employee_lname),'',Trim(c.employee_lname)) as [Employee Name],Trim(f.name) as  [Branch], Trim(g.name) as  [Department], Trim(h.name) as  [Designation],c.machine_no as [Machine No],Trim(i.company_nm) as [Company Name],iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + c.employee_code,49),trim(c.employee_code)) as row_num  from ((((((finalday_attendance a  inner join " & strEmployeeTable & " as emp  on  a.emp_id=emp.emp_id)  inner join emp_common_master b on (a.work_id=b.id and (b.tag_type='LEAVETYPE' or b.tag_type='DAYSTATUS'))) inner join  employees c on a.emp_id=c.employee_id)  inner join branch_master f on c.branch_id=f.id)inner  join emp_common_master g on( c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id where a.att_month between @dt_start and @dt_end order by iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + c.employee_code,49),trim(c.employee_code))"

                InitializeDataAdapter(Mysqlcommand, "ACCESS")
                AccessDataAdapter.Fill(ds_MonthlyReport, "Salary_Report")
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                ' The id table is dropped here too, even when the fill fails.
                Drop_Table(strConstring, Emp_TableNm)
            End Try
        End Using
        MySP_MonthlySummary = ds_MonthlyReport
    End Function

End Module
