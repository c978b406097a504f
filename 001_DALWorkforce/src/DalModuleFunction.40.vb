' Runs the workforce module's attendance, leave-group and active-employee queries against an
' Access database through OleDb, each in its own connection and transaction. Every method splices
' its parameters into Jet SQL text and many stage intermediate rows in temporary tables named by
' Create_RandomTableName plus a suffix. Both DataSet readers and the attendance report run their
' final select through the module-level AccessDataAdapter after passing the command to
' InitializeDataAdapter, so that adapter is shared state between calls. The two leave-group
' writers take a caller-built table of employee ids, consume it and drop it afterwards.
Imports System.Data.OleDb
Imports Oracle.DataAccess.Client

Partial Module DalModuleFunction
    ''' <summary>
    ''' Builds a list of employees matching one dashboard category named by strTag, as of today, and
    ''' returns it as table "Attendance_info". It narrows employees to those intUserID may see,
    ''' stages today's punches, today's approved leave and two days of punches, then inserts the ids
    ''' and a label for the chosen category, joins them to master data and orders the result. If any
    ''' step throws, the transaction is rolled back and the DataSet comes back empty.
    ''' </summary>
    Public Function SP_GetEmpAttStatus(ByVal connectionString As String, ByVal intUserID As Integer, ByVal strTag As String, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim dataSet As New DataSet
        ' Midnight of today; every "today" comparison below embeds this value as text inside
        ' cdate(), while some branches use Jet's Date() instead.
        Dim dtStDate As Date = Now().Date
        Using oleConnection As New OleDbConnection(connectionString)
            Dim sqlComm As New OleDbCommand
            Dim Tx As OleDbTransaction = Nothing
            Try
                Dim str, str1, str2, str3, str4, str5 As String
                ' Open the Connection, and associate the transaction with
                ' the command.
                oleConnection.Open()

                ' The command must carry the transaction, because OleDb refuses to run a command
                ' on a connection with a pending transaction unless it is enlisted in it.
                Tx = oleConnection.BeginTransaction()
                sqlComm.Connection = oleConnection
                sqlComm.Transaction = Tx


                ' Visible-employee staging table: every later query joins through it, so only
                ' employees passing the permission filter ever reach the result.
                str = Create_RandomTableName() & "_TempEmp"
                If TableExist(str, oleConnection) Then
                    sqlComm.CommandText = "DROP TABLE " & str & ""
                    sqlComm.ExecuteNonQuery()
                End If
                sqlComm.CommandText = "create table " & str & " (EmpId integer, LeftDate datetime)"
                sqlComm.ExecuteNonQuery()
                ' Users above id 1 see an employee only when they hold permission rows for all
                ' five of its company, branch, department, designation and category; a missing row
                ' for any one of them drops the employee.
                If intUserID > 1 Then
                    sqlComm.CommandText = "insert into " & str & " select a.employee_id as EmpId,cdate(a.left_date) as LeftDate " & _
                                                                "from (((((employees a inner join user_app_permission b on " & _
                                                                "(b.master_id=a.comp_id and b.userid=" & intUserID.ToString & " and b.master_tag='company') )" & _
                                                                " inner join user_app_permission c on (c.master_id=a.branch_id and c.userid=" & intUserID.ToString & " and c.master_tag='branch'))" & _
                                                                " inner join user_app_permission d on (d.master_id=a.department_id and d.userid=" & intUserID.ToString & " and d.master_tag='department'))" & _
                                                                " inner join user_app_permission e on (e.master_id=a.designation_id and e.userid=" & intUserID.ToString & " and e.master_tag='designation'))" & _
                                                                " inner join user_app_permission f on (f.master_id=a.category_id and f.userid=" & intUserID.ToString & " and f.master_tag='CATEGORY'))" & _
                                                                " where iif(isnull(a.deleted),0,a.deleted)=0"
                Else
                    ' User id 1 or lower skips the permission joins and sees every employee whose
                    ' deleted flag is 0 or null.
                    sqlComm.CommandText = "insert into " & str & " select a.employee_id as EmpId,cdate(a.left_date) as LeftDate from employees a where iif(isnull(a.deleted),0,a.deleted)=0"
                End If
                sqlComm.ExecuteNonQuery()

                ' Result table of the category step: holds one label and employee id per matched
                ' row, and is the only input joined to master data at the end.
                str1 = Create_RandomTableName() & "_TempEmpId"
                If TableExist(str1, oleConnection) Then
                    sqlComm.CommandText = "DROP TABLE " & str1 & ""
                    sqlComm.ExecuteNonQuery()
                End If
                sqlComm.CommandText = "create table " & str1 & " (objName text(50) with compression, EmpId integer)"
                sqlComm.ExecuteNonQuery()

                str2 = Create_RandomTableName() & "_TempEmpPunch"
                ' Ids of employees still on roll, with left_date equal to 1900-01-01 as the
                ' ACTIVEEMP branch treats it, who have any device punch dated today.
                sqlComm.CommandText = "select distinct a.emp_id into " & str2 & _
                                        "  from (tran_DeviceAttRec a  inner join " & str & " b " & _
                                        " on (a.Emp_id=b.EmpId and datevalue(a.Att_PunchRecDate)=cdate('" & dtStDate & "')  and b.LeftDate=cdate('1900-01-01') ))"
                sqlComm.ExecuteNonQuery()

                str3 = Create_RandomTableName() & "_TempLeaveOD"
                ' Approved leave ('A') whose from–till range covers today, one row per employee
                ' and leave id.
                sqlComm.CommandText = "select distinct a.employee_id,a.leave_id into  " & str3 & _
                                        "  from (emp_leave_entry a inner join " & str & " b on (a.employee_id=b.empid and a.is_approved='A' and a.leave_from<=cdate('" & dtStDate & "') and leave_till>=cdate('" & dtStDate & "')))"
                sqlComm.ExecuteNonQuery()

                str4 = Create_RandomTableName() & "_TempPunchStatus"
                ' Punches from yesterday through today, with each punch and shift end formatted as
                ' short-time text and shift start moved later by time_value minutes ('n') from the
                ' employee's category row with rule_id 12; employees lacking that row or a shift
                ' are left out.
                sqlComm.CommandText = "select distinct a.emp_id,a.att_punchrecdate,format(a.att_punchrecdate,'short time') as punchTime," & _
                                        "format(dateadd('n',r.time_value,b.shift_start),'short time') as shift_start,format(b.shift_end,'short time') as shift_end into " & _
                                        str4 & _
                                        " from ((((tran_DeviceAttRec a " & _
                                        " inner join employees e on (e.employee_id=a.Emp_id))" & _
                                        " inner join category_master_tra r on (r.id=e.category_id and r.rule_id=12))" & _
                                        " inner join shift_master b on (e.shift_id=b.id)) inner join " & str & " d " & _
                                        " on (a.Emp_id=d.empid and datevalue(a.Att_PunchRecDate) between dateadd('d',-1,cdate('" & dtStDate & "')) and cdate('" & dtStDate & "')))"
                sqlComm.ExecuteNonQuery()

                ' Exactly one branch sets the insert into str1; the single ExecuteNonQuery after
                ' the chain runs it.
                If strTag = "PRESENT" Then
                    sqlComm.CommandText = "insert into " & str1 & " select 'Present' as objName,emp_id as EmpId from " & str2 & " "

                ElseIf strTag = "LEAVE" Then
                    ' Leave and On Duty split the same staged leave rows: leave_id 1006 is
                    ' labelled On Duty, every other id Leave, so an employee with both appears in
                    ' each list.
                    sqlComm.CommandText = "insert into " & str1 & " Select distinct 'Leave' as objName,a.employee_id as EmpId" & _
                                            " from employees a inner join " & str3 & _
                                            " b on (a.employee_id=b.employee_id and b.leave_id<>1006)"
                ElseIf strTag = "ONDUTY" Then
                    sqlComm.CommandText = "insert into " & str1 & " select distinct 'On Duty' as objName, a.employee_id as EmpId" & _
                                            " from employees a inner join " & str3 & _
                                            " b on (a.employee_id=b.employee_id and b.leave_id=1006)"

                ElseIf strTag = "ABSENT" Then
                    ' Absent means still on roll, visible, and found neither among today's punches
                    ' nor among today's approved leave or on-duty rows.
                    sqlComm.CommandText = "insert into " & str1 & " select p.* from " & _
                                     "(select 'Absent' as objName,a.employee_id as EmpId " & _
                                     "from employees a inner join " & str & " b " & _
                                     "on (a.employee_id=b.empid and cdate(a.left_date)=cdate('1900-01-01') ) ) p " & _
                                     "where p.EmpId not in (select emp_id from " & str2 & ") and p.EmpId not in (select employee_id from " & str3 & ")"

                ElseIf strTag = "MISPUNCH" Then
                    ' Looks at yesterday's punches only: an odd count means a missing in or out
                    ' punch, for example 3 punches gives 3 mod 2 = 1, so "mis", while 4 gives 0
                    ' and is skipped.
                    sqlComm.CommandText = "insert into " & str1 & " select 'MIS Punch' as objName, emp_id as EmpId from " & _
                                            "(select emp_id, count(punchTime) as punchCount,switch(count(*) mod 2>0,'mis',true,'') as punchstatus from " & _
                                            str4 & " where datevalue(Att_PunchRecDate)=dateadd('d',-1,cdate('" & dtStDate & "')) group by emp_id) as Mis " & _
                                            "where punchstatus='mis' "

                ElseIf strTag = "EARLYDEP" Then
                    ' Yesterday's last punch is compared as short-time text with shift end;
                    ' employees with a single punch are excluded by the HAVING clause, since that
                    ' case is the mis-punch one.
                    sqlComm.CommandText = "insert into " & str1 & " select 'Early Dep' as objName,e.emp_id as EmpId from " & _
                                   "(select distinct emp_id, " & _
                                   "switch(max(punchtime)<shift_end,'Early',true,'') as punchstatus, count(punchtime) as totCount " & _
                                   " from " & str4 & _
                                   " where datevalue(Att_PunchRecDate)=dateadd('d',-1,cdate('" & dtStDate & "')) group by emp_id,shift_end having count(punchTime)>1 ) e " & _
                                   "where e.punchstatus='Early'"

                ElseIf strTag = "LATEARRIVAL" Then
                    ' Today's first punch is compared as short-time text with the adjusted shift
                    ' start from the staging table, so a first punch later than shift start plus
                    ' the category minutes counts as late.
                    sqlComm.CommandText = "insert into " & str1 & " select 'Late Arrival' as objName,e.emp_id as EmpId from " & _
                                   "(select distinct emp_id,switch(min(punchtime)>shift_start,'Late',true,'') as punchstatus from " & _
                                   str4 & _
                                   " where datevalue(Att_PunchRecDate)=cdate('" & dtStDate & "')  group by emp_id,shift_start) e where e.punchstatus='Late'"

                ElseIf strTag = "NEWJOIN" Then
                    ' New joiners, leavers and the remaining categories read employees directly
                    ' and ignore the permission staging table, so they are not narrowed by
                    ' intUserID.
                    sqlComm.CommandText = "insert into " & str1 & " select 'New Joining' as objName, employee_id as EmpId from employees where month(join_date)= month(Date()) and year(join_date)=year(Date())"

                ElseIf strTag = "LEFTEMP" Then
                    sqlComm.CommandText = "insert into " & str1 & " select 'Left Employee' as objName,employee_id as EmpId from employees where month(left_date)= month(date()) and year(left_date)=year(date()) and left_date<>cdate('1900-01-01')"
                ElseIf strTag = "ACTIVEEMP" Then
                    sqlComm.CommandText = "insert into " & str1 & " select 'Active Employee' as objName,employee_id as EmpId" & _
                                   " from employees where left_date=cdate('1900-01-01') and iif(isnull(deleted),0,deleted)=0"
                ElseIf strTag = "TODAYBIRTHDAY" Then
                    sqlComm.CommandText = "insert into " & str1 & " select 'Today Birthday Employee' as objName,employee_id as EmpId" & _
                                   " from employees where left_date=cdate('1900-01-01') and iif(isnull(deleted),0,deleted)=0 and month(birth_date)=month(date()) and day(birth_date)=day(date())"
                ElseIf strTag = "BIRTHDAYPERIOD" Then
                    ' The birth date is moved to its next occurrence on or after today, then
                    ' checked against today through today plus 10 days.
                    sqlComm.CommandText = "insert into " & str1 & " select 'Employees having Birthday within upcomming 10 days' as objName,employee_id as EmpId" & _
                                   " from employees where left_date=cdate('1900-01-01') and " & _
                                   " iif(isnull(deleted),0,deleted)=0 and DATEADD('yyyy',(Year(DATE())-year(birth_date))+iif(DATEADD('yyyy',(Year(DATE())-year(birth_date)),birth_date)<Date(),1,0),birth_date) BETWEEN cdate(Date()) AND datevalue(Date())+10"
                ElseIf strTag = "CONFIRMATIONDUE" Then
                    sqlComm.CommandText = "insert into " & str1 & " select 'Employees having confirmation due' as objName,employee_id as EmpId" & _
                                   " from employees where left_date=cdate('1900-01-01') and " & _
                                   " iif(isnull(deleted),0,deleted)=0 and employment_type='Probation' AND confirm_date=cdate('1900-01-01')"
                ElseIf strTag = "EMPONNOTIC" Then
                    sqlComm.CommandText = "insert into " & str1 & " select 'Employees service notice period' as objName,employee_id as EmpId" & _
                                   " from employees where left_date=cdate('1900-01-01') and" & _
                                   " iif(isnull(deleted),0,deleted)=0 and resig_date<>cdate('1900-01-01')"

                ElseIf strTag = "" Then
                    sqlComm.CommandText = "insert into " & str1 & " "
                ElseIf strTag = "" Then
                    sqlComm.CommandText = ""
                End If

                sqlComm.ExecuteNonQuery()

                str5 = Create_RandomTableName() & "_TempFinalEmp"
                ' Joins the labelled ids to employee, branch, department and designation names.
                ' Row_Num pads numeric codes to 49 characters with leading zeros so text order
                ' matches numeric order: "7" becomes 48 zeros and "7", which sorts before the
                ' padded "12"; non-numeric codes are only trimmed.
                sqlComm.CommandText = "select 1 as chk,a.employee_id,a.employee_code as Emp_Code,a.card_no as Card_No,a.employee_fname+' '+iif(ISNULL(a.employee_lname),'',a.employee_lname) as Emp_Name," & _
                                        "c.name as Location,D.name AS Department,e.name as Designation,format(a.join_date,'yyyy-mm-dd') as join_date," & _
                                        "format(a.birth_date,'dd  mmm') as BirthDate,a.birth_date,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code)) " & _
                                        " as Row_Num,dateadd('m',iif(isnull(a.probation_month),0,a.probation_month),a.join_date) as DueDate,datevalue(a.resig_date) as ResignDate into " & str5 & _
                                        " from ((((employees a inner join " & str1 & _
                                        " b on (b.EmpId=a.employee_id)) inner join branch_master c on (c.id=a.branch_id))" & _
                                        " inner join emp_common_master d on (d.id=a.department_id and d.tag_type='DEPARTMENT'))" & _
                                        " inner join emp_common_master e on (e.id=a.designation_id and e.tag_type='DESIGNATION'))"
                sqlComm.ExecuteNonQuery()

                ' The date column is always returned under the name join_date so the caller sees
                ' one shape; for birthdays, confirmation and notice it carries the birthday text,
                ' due date or resignation date instead.
                If strTag = "BIRTHDAYPERIOD" Then
                    ' Orders by the same next-birthday expression used to select the rows: a
                    ' birthday already passed this year is moved to next year, then ties are
                    ' broken by padded employee code.
                    sqlComm.CommandText = "select chk,employee_id,Emp_Code,Card_No,Emp_Name,Location,Department,Designation,BirthDate as join_date from " & str5 & " order by DATEADD('yyyy',(Year(DATE())-year(birth_date))+iif(DATEADD('yyyy',(Year(DATE())-year(birth_date)),birth_date)<Date(),1,0),birth_date),row_num"
                ElseIf strTag = "CONFIRMATIONDUE" Then
                    ' DueDate is join date plus probation_month months, with a null count taken as
                    ' 0.
                    sqlComm.CommandText = "select chk,employee_id,Emp_Code,Card_No,Emp_Name,Location,Department,Designation,DueDate as join_date from " & str5 & " order by DueDate,row_num"
                ElseIf strTag = "EMPONNOTIC" Then
                    sqlComm.CommandText = "select chk,employee_id,Emp_Code,Card_No,Emp_Name,Location,Department,Designation,ResignDate as join_date from " & str5 & " order by ResignDate,row_num"
                Else
                    sqlComm.CommandText = "select chk,employee_id,Emp_Code,Card_No,Emp_Name,Location,Department,Designation,join_date from " & str5 & " order by row_num"
                End If
                ' The fill runs on the same connection and transaction as the staging statements,
                ' so it sees the uncommitted temporary tables.
                InitializeDataAdapter(sqlComm, "ACCESS")
                AccessDataAdapter.Fill(dataSet, "Attendance_info")

            Catch ex As Exception
                ' Tx is still Nothing only if opening the connection or starting the transaction
                ' failed.
                If Tx IsNot Nothing Then Tx.Rollback()

            End Try
        End Using
        ' An exception leaves the DataSet without the "Attendance_info" table rather than
        ' propagating to the caller.
        Return dataSet
    End Function
    ''' <summary>
    ''' Lists employees still on roll who hold leave rows for the given group in its leave year but
    ''' have no non-1006 leave entry inside that year, returned as "Master_info". The group's start
    ''' year and year-start month fix the year, two temporary tables hold the assigned and the
    ''' leave-taking employees, and the second set is deleted from the first before the details
    ''' query.
    ''' </summary>
    Public Function SP_EmpForLeaveGroup_Remove(ByVal connectionString As String, ByVal Group_Id As Integer, ByVal dt_start_month As Date, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim dataSet As New DataSet
        Using oleConnection As New OleDbConnection(connectionString)
            Dim sqlComm As New OleDbCommand
            Dim Tx As OleDbTransaction = Nothing
            Try
                Dim str1 As String
                Dim str2 As String
                Dim dt_for_year, dt_end_year As Date
                ' Open the Connection, and associate the transaction with
                ' the command.
                oleConnection.Open()

                Tx = oleConnection.BeginTransaction()
                sqlComm.Connection = oleConnection
                sqlComm.Transaction = Tx


                ' Builds the first day of the leave year from the year of start_month and the
                ' month of year_start_month, for the group row whose start_month equals
                ' dt_start_month.
                sqlComm.CommandText = "SELECT TOP 1 cdate(cstr(year(a.start_month)) &'-' & cstr(month(a.year_start_month)) &'-01') from leavegroup_master a where a.id=" & Group_Id.ToString & _
                    " and a.start_month=cdate('" & dt_start_month & "')"
                dt_for_year = CDate(sqlComm.ExecuteScalar())

                ' Last day of that leave year: start plus one year minus one day, so a year
                ' starting on the first of month M ends on the last day of month M-1 a year later.
                dt_end_year = dt_for_year.AddYears(1).AddDays(-1)


                str1 = Create_RandomTableName() & "_EmpLeave"

                If TableExist(str1, oleConnection) Then
                    sqlComm.CommandText = "DROP TABLE " & str1 & ""
                    sqlComm.ExecuteNonQuery()
                End If

                ' Employees holding any emp_leave row for this group whose for_year equals the
                ' computed year start.
                sqlComm.CommandText = "select distinct employee_id into " & str1 & " from emp_leave where leave_group=" & Group_Id.ToString & " and for_year=cdate('" & dt_for_year & "') "
                sqlComm.ExecuteNonQuery()

                str2 = Create_RandomTableName() & "_EmpLeaveTaken"

                If TableExist(str2, oleConnection) Then
                    sqlComm.CommandText = "DROP TABLE " & str2 & ""
                    sqlComm.ExecuteNonQuery()
                End If

                ' Of those, the ones with a leave entry other than leave_id 1006 under this group
                ' lying wholly inside the year; an entry crossing either year boundary is not
                ' counted.
                sqlComm.CommandText = "select distinct a.employee_id into " & str2 & " from emp_leave_entry a inner join " & str1 & " b on (a.employee_id=b.employee_id and a.leave_id<>1006 and a.leave_group=" & Group_Id.ToString & " and a.leave_from>=cdate('" & dt_for_year & "') and a.leave_till<=cdate('" & dt_end_year & "') )"
                sqlComm.ExecuteNonQuery()

                ' Jet needs the DELETE a.* form to delete from one side of a join; afterwards str1
                ' holds only employees without leave taken.
                sqlComm.CommandText = "DELETE a.* FROM " & str1 & " a INNER JOIN " & str2 & " b ON a.employee_id=b.employee_id;"
                sqlComm.ExecuteNonQuery()

                ' Details for the remaining employees, ordered by the same padded-code expression
                ' as Row_Num; an employee is also dropped if any branch, department, designation
                ' or category lookup fails to match.
                sqlComm.CommandText = "select distinct 1 as chk, e.employee_id,a.employee_code,a.card_no, a.employee_fname + ' ' +iif(isnull(a.employee_lname),'',a.employee_lname) as Employee_Name,b.name as Branch,c.name  as[Department], d.name as [Designation], " & _
                                      "f.name as [Category],format(a.join_date,'dd/mm/yyyy') as join_date, a.gender as [Gender],iif(isnull(is_active),0,is_active) as is_active," & _
                                      "a.comp_id,a.branch_id,a.department_id, a.designation_id,a.category_id,a.leave_group,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code)) " & _
                                        " as Row_Num from (((((" & str1 & _
                                      " e inner join employees a on (e.employee_id=a.employee_id)) inner join branch_master b on (a.branch_id=b.id)) inner join emp_common_master c" & _
                                      " on (a.department_id=c.id and c.tag_type='Department')) inner join emp_common_master d on (a.designation_id=d.id and d.tag_type='Designation')) inner join category_master_tra f on (a.category_id=f.id)) where left_date=cdate('1900-01-01') order by iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))"
                InitializeDataAdapter(sqlComm, "ACCESS")
                AccessDataAdapter.Fill(dataSet, "Master_info")
                SP_EmpForLeaveGroup_Remove = dataSet

            Catch ex As Exception
                If Tx IsNot Nothing Then Tx.Rollback()
                ' Errors are shown in a message box and the method then returns whatever the
                ' DataSet holds, usually nothing.
                MsgBox(ex.Message)

            End Try
        End Using
        Return dataSet
    End Function
    ''' <summary>
    ''' Gives every employee id in strTableName, column emp_id, the leave rows of one group for one
    ''' year, and returns True only after a commit. Rows already present for this group and year are
    ''' not duplicated, and strTableName is dropped in every outcome, so the caller cannot reuse it.
    ''' </summary>
    Public Function SP_ApplyLeaveGroup(ByVal connectionString As String, ByVal strTableName As String, ByVal Group_Id As Integer, ByVal dt_for_year As Date, ByVal dt_start_month As Date, Optional ByVal strDbType As String = "ACCESS") As Boolean
        Dim str1 As String = Nothing
        Dim numRows As Integer
        Using oleConnection As New OleDbConnection(connectionString)
            Dim sqlComm As New OleDbCommand
            Dim Tx As OleDbTransaction = Nothing
            Try
                ' Open the Connection, and associate the transaction with
                ' the command.
                oleConnection.Open()

                Tx = oleConnection.BeginTransaction()
                sqlComm.Connection = oleConnection
                sqlComm.Transaction = Tx

                str1 = Create_RandomTableName() & "_TempLeaveGroup"
                If TableExist(str1, oleConnection) Then
                    sqlComm.CommandText = "DROP TABLE " & str1 & ""
                    sqlComm.ExecuteNonQuery()
                End If

                ' Copies the group's leave rows for dt_start_month, leaving out any leave_id that
                ' any employee in the batch already holds for this group and year; one employee
                ' having a leave id therefore stops it being added for the whole batch.
                sqlComm.CommandText = "select * into " & str1 & " from leavegroup_master where ID=" & Group_Id.ToString & " and Cdate(start_month)=Cdate('" & dt_start_month & "') and leave_id not in (select a.leave_id from emp_leave a inner join " & strTableName & _
                                        " b on (a.employee_id=b.emp_id and a.leave_group=" & Group_Id.ToString & " and for_year=Cdate('" & dt_for_year & "') )  ) "
                sqlComm.ExecuteNonQuery()

                ' The comma join pairs every employee with every staged leave row, so 3 employees
                ' and 2 leave rows insert 6 rows; opening and balance both start at total_alwd,
                ' with null read as 0.
                sqlComm.CommandText = "insert into emp_leave (employee_id,leave_group,leave_id,opening,balance,carry_forward,for_year,Previous_Balance,Already_Availed) " & _
                                      "select a.emp_id as employee_id,b.id as leave_group,b.leave_id,iif(isnull(total_alwd),0,total_alwd) as opening,iif(isnull(total_alwd),0,total_alwd) as balance,0 as carry_forward,Cdate('" & dt_for_year & "') as for_year,0 as Previous_Balance,0 as Already_Availed from " & strTableName & " a," & str1 & " b"
                numRows = sqlComm.ExecuteNonQuery()
                ' Nothing is kept unless both statements succeed; on failure the rollback discards
                ' the staging table and the inserts together.
                Tx.Commit()
                SP_ApplyLeaveGroup = True
            Catch ex As Exception
                If Tx IsNot Nothing Then Tx.Rollback()
                MsgBox(ex.Message)
            Finally
                ' Drops go through the module-level strConstring rather than connectionString;
                ' str1 is still Nothing if the failure came before its name was made.
                Drop_Table(strConstring, strTableName)
                Drop_Table(strConstring, str1)
            End Try
        End Using

    End Function
    ''' <summary>
    ''' Replaces, rather than adds to, the leave rows of the employees in strTableName for
    ''' dt_for_year: it deletes all their rows for that year under any group, then inserts the given
    ''' group's rows for each employee. Returns True after commit, and drops strTableName whether or
    ''' not it succeeded.
    ''' </summary>
    Public Function SP_ApplyLeaveGroup_Overide(ByVal connectionString As String, ByVal strTableName As String, ByVal Group_Id As Integer, ByVal dt_for_year As Date, ByVal dt_start_month As Date, Optional ByVal strDbType As String = "ACCESS") As Boolean
        Using oleConnection As New OleDbConnection(connectionString)
            Dim sqlComm As New OleDbCommand
            Dim Tx As OleDbTransaction = Nothing
            Try
                ' Open the Connection, and associate the transaction with
                ' the command.
                oleConnection.Open()

                Tx = oleConnection.BeginTransaction()
                sqlComm.Connection = oleConnection
                sqlComm.Transaction = Tx

                ' Deletes by employee and year alone, so rows for that year from every other group
                ' are removed as well.
                sqlComm.CommandText = "delete a.* from emp_leave a inner join " & strTableName & _
                                    " b on (a.employee_id=b.emp_id and a.for_year=Cdate('" & dt_for_year & "') )"
                sqlComm.ExecuteNonQuery()

                ' Like SP_ApplyLeaveGroup, this picks group rows by start_month as well as by
                ' id.
                sqlComm.CommandText = "insert into emp_leave (employee_id,leave_group,leave_id,opening,balance,carry_forward,for_year,Previous_Balance,Already_Availed) " & _
                                      "select a.emp_id as employee_id,b.id as leave_group,b.leave_id,iif(isnull(total_alwd),0,total_alwd) as opening,iif(isnull(total_alwd),0,total_alwd) as balance,0 as carry_forward,Cdate('" & dt_for_year & "') as for_year,0 as Previous_Balance,0 as Already_Availed from " & strTableName & " a,leavegroup_master b where b.id=" & Group_Id.ToString & " and Cdate(start_month)=Cdate('" & dt_start_month & "')"
                ' With the delete done in the same transaction, every group leave row is inserted
                ' for every employee, for example 4 employees and 5 leave rows give 20 rows.
                sqlComm.ExecuteNonQuery()
                Tx.Commit()
                SP_ApplyLeaveGroup_Overide = True
            Catch ex As Exception
                If Tx IsNot Nothing Then Tx.Rollback()
                MsgBox(ex.Message)
            Finally
                Drop_Table(strConstring, strTableName)
            End Try
        End Using

    End Function
    ''' <summary>
    ''' Returns, as "Master_info", the ids of non-deleted employees who are still on roll or whose
    ''' left_date is on or after dateApp_, so someone leaving after that date still counts as active
    ''' on it.
    ''' </summary>
    Public Function uspGetActiveEmpId(ByVal connectionString As String, ByVal intUserID As Integer, ByVal dateApp_ As Date, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim dataSet As New DataSet
        Dim dtStDate As Date = Now().Date
        Using oleConnection As New OleDbConnection(connectionString)
            Dim sqlComm As New OleDbCommand
            Dim Tx As OleDbTransaction = Nothing
            Try
                ' Open the Connection, and associate the transaction with
                ' the command.
                oleConnection.Open()

                Tx = oleConnection.BeginTransaction()
                sqlComm.Connection = oleConnection
                sqlComm.Transaction = Tx

                ' Same five-way permission rule as the attendance report: users above id 1 need a
                ' permission row for each of the employee's company, branch, department,
                ' designation and category.
                If intUserID > 1 Then
                    sqlComm.CommandText = "select a.employee_id from (((((employees a inner join user_app_permission b on " & _
                                                                "(b.master_id=a.comp_id and b.userid=" & intUserID.ToString & " and b.master_tag='company') )" & _
                                                                " inner join user_app_permission c on (c.master_id=a.branch_id and c.userid=" & intUserID.ToString & " and c.master_tag='branch'))" & _
                                                                " inner join user_app_permission d on (d.master_id=a.department_id and d.userid=" & intUserID.ToString & " and d.master_tag='department'))" & _
                                                                " inner join user_app_permission e on (e.master_id=a.designation_id and e.userid=" & intUserID.ToString & " and e.master_tag='designation'))" & _
                                                                " inner join user_app_permission f on (f.master_id=a.category_id and f.userid=" & intUserID.ToString & " and f.master_tag='CATEGORY'))" & _
                                                                " where iif(isnull(a.deleted),0,a.deleted)=0 and (a.left_date=cdate('1900-01-01') or left_date>=cdate('" & dateApp_ & "') )"
                Else
                    ' User id 1 or lower gets every employee meeting the deleted and left-date
                    ' conditions.
                    sqlComm.CommandText = "select a.employee_id from employees a where iif(isnull(a.deleted),0,a.deleted)=0 and (a.left_date=cdate('1900-01-01') or left_date>=cdate('" & dateApp_ & "') )"
                End If
                InitializeDataAdapter(sqlComm, "ACCESS")
                AccessDataAdapter.Fill(dataSet, "Master_info")
                uspGetActiveEmpId = dataSet

            Catch ex As Exception
                If Tx IsNot Nothing Then Tx.Rollback()

            End Try
        End Using
        Return dataSet
    End Function
End Module
