' Builds two attendance reports from an Access database for the employees listed in a
' caller-supplied table, over an inclusive date range. Each function opens an OLE DB connection,
' starts a transaction and runs a chain of SELECT ... INTO statements on one command. Weighted day
' rows go into a work table, per-employee sums into a second, derived totals into a third, and a
' final query joins these to the employee, company and shift masters. That final result is loaded
' into a new DataSet through InitializeDataAdapter and AccessDataAdapter, and the DataSet is
' returned. Each work table must exist before the next statement reads it, and both functions end
' by rolling back the transaction and passing Emp_TableNm to Drop_Table.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess.Types
Partial Module DalModuleFunction
    ''' <summary>
    ''' Returns one row per employee in Emp_TableNm with day counts by category, each also expressed
    ''' as a percentage of the days in the range, plus overtime and worked time formatted as
    ''' hours:minutes.
    ''' </summary>
    Public Function MySP_Performance_Shift(ByVal connectionString As String, ByVal Emp_TableNm As String, ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal strDbType As String = "ACCESS") As DataSet
        ' Stays Nothing if Open throws before BeginTransaction, and the Finally block then skips
        ' the rollback.
        Dim OleDbTran As OleDbTransaction
        Dim ds_Percentage As New DataSet
        Dim tbl_CountDays As [String]
        Dim No_Of_Days As Integer
        Dim Emp_days As [String]
        Dim Emp_Working_Tra As [String]
        Dim Emp_Master_Tra As String
        ' The caller's table acts as the employee filter: the first and last statements inner-join
        ' finalday_attendance to it on emp_id.
        Emp_Master_Tra = Emp_TableNm
        ' The fixed suffixes keep the three work-table names distinct even if
        ' Create_RandomTableName returned the same prefix twice. Each table is created by a SELECT
        ' ... INTO below, so the name must not already exist.
        tbl_CountDays = Create_RandomTableName() & "_CountDays"
        Emp_days = Create_RandomTableName() & "_Emp_days"
        Emp_Working_Tra = Create_RandomTableName() & "_Emp_Working_Tra"
        ' DateDiff counts day boundaries, so the +1 makes the range inclusive: day 1 to day 30 of
        ' a month gives 29, then 30. This count is the divisor of every percentage in the final
        ' query, and equal start and end dates give 1.
        No_Of_Days = DateDiff(DateInterval.Day, dt_Start, dt_End)
        No_Of_Days = No_Of_Days + 1
        ' Using disposes the connection on every exit path, after the Finally block has run.
        Using OleDbConStr As New OleDbConnection(connectionString)
            ' One command carries the connection, the transaction and the two date parameters
            ' through every statement below. Each stage only replaces CommandText.
            Dim OleDbSelectCon As New OleDbCommand
            Try
                OleDbConStr.Open()
                '****** Begin the transaction.
                OleDbTran = OleDbConStr.BeginTransaction()
                '****** Point Select CMD to transaction
                OleDbSelectCon.Connection = OleDbConStr
                OleDbSelectCon.Transaction = OleDbTran
                ' Added in the order @dt_Start then @dt_End, which matches the order these
                ' placeholders first appear in each statement. They stay on the command for every
                ' later CommandText.
                OleDbSelectCon.Parameters.Add("@dt_Start", OleDbType.Date, 10).Value = dt_Start
                OleDbSelectCon.Parameters.Add("@dt_End", OleDbType.Date, 10).Value = dt_End
                ' Copies each attendance row of the listed employees within the range into
                ' tbl_CountDays. cnt_day weights the day as Full Day 1.0, Half Day 0.5, Qtr Day
                ' 0.25 and anything else 0. Switch returns the first true pair, and the closing
                ' true pair supplies the default.
                OleDbSelectCon.CommandText = "select distinct Att_month,a.emp_id,a.shift_id,tot_min,break_minute,ot_minute,work_id,day_status," + _
                                            "Switch(day_status= 'Full Day',1.0,day_status= 'Half Day', 0.5,day_status= 'Qtr Day',0.25,true, 0) as cnt_day into "
                OleDbSelectCon.CommandText = OleDbSelectCon.CommandText & tbl_CountDays & _
                                        "  from finalday_attendance a inner join " & Emp_Master_Tra & " as b on " & _
                                        " (a.emp_id=b.emp_id and (cdate(att_month) between Cdate(@dt_Start)and Cdate(@dt_End))) order by Att_month"
                ' Must run first, because every subquery of the next statement reads
                ' tbl_CountDays.
                OleDbSelectCon.ExecuteNonQuery()
                ' The largest shift_id in the range keeps one row per employee, so later left
                ' joins on emp_id match once. Each total is a correlated per-employee sum wrapped
                ' in iif(isnull(...),0,...), because a subquery with no rows yields Null and would
                ' make the + sums Null. tot_present adds 1005 or partial-day rows among codes
                ' 1004/1005 to partial days with tot_min>0 outside 1001–1005. tot_absent mirrors
                ' this with 1004 and tot_min=0. A Half Day row coded 1004 passes both filters,
                ' adding 0.5 to each.
                OleDbSelectCon.CommandText = "select distinct emp_id,(select max(shift_id) from " & tbl_CountDays & " as ShiftDays where ShiftDays.emp_id=TempCountDays.emp_id) as shift_id,iif(isnull((select distinct sum(cnt_day) as Present from " & tbl_CountDays & _
                                           " as CountDays where (work_id=1005 or day_status='Half Day' or day_status='Qtr Day') and work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)),0," & _
                                           "(select distinct sum(cnt_day) as Present from " & tbl_CountDays & " as CountDays where (work_id=1005 or day_status='Half Day' or day_status='Qtr Day') and work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id))" & _
                                           " + iif(isnull((select distinct sum(cnt_day) as Present from " & tbl_CountDays & " as CountDays where tot_min>0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)),0," & _
                                           "(select distinct sum(cnt_day) as Present from " & tbl_CountDays & " as CountDays where tot_min>0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)) as tot_present," & _
                                           "iif(isnull((select distinct sum(cnt_day) as Absent from " & tbl_CountDays & " as CountDays where  (work_id=1004 or day_status='Half Day' or day_status='Qtr Day') and work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Absent from " & tbl_CountDays & " as CountDays where  (work_id=1004 or day_status='Half Day' or day_status='Qtr Day') and work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)) + " & _
                                           "iif(isnull((select distinct sum(cnt_day) as Absent from " & tbl_CountDays & " as CountDays where tot_min=0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Absent from " & tbl_CountDays & " as CountDays where tot_min=0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)) as tot_absent," & _
                                           "iif(isnull((select distinct sum(cnt_day) as Present from " & tbl_CountDays & " as CountDays where work_id not in(1001,1002,1003,1004,1005,1006,1007) and emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Present from " & tbl_CountDays & " as CountDays where work_id not in(1001,1002,1003,1004,1005,1006,1007) and emp_id=TempCountDays.emp_id group by emp_id)) as tot_Leave," & _
                                           "iif(isnull((select distinct sum(cnt_day) as Present from " & tbl_CountDays & " as CountDays where work_id=1003 and emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Present from " & tbl_CountDays & " as CountDays where work_id=1003 and emp_id=TempCountDays.emp_id group by emp_id)) as tot_holiday," & _
                                           "iif(isnull((select distinct sum(cnt_day) as Present from " & tbl_CountDays & " as CountDays where work_id in(1001,1002) and emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Present from " & tbl_CountDays & " as CountDays where work_id in(1001,1002) and emp_id=TempCountDays.emp_id group by emp_id)) as tot_WeeklyOff," & _
                                           "iif(isnull((select distinct sum(cnt_day) as Present from " & tbl_CountDays & " as CountDays where work_id=1006 and emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Present from " & tbl_CountDays & " as CountDays where work_id=1006 and emp_id=TempCountDays.emp_id group by emp_id)) as Total_OD," & _
                                           "iif(isnull((select distinct sum(ot_minute) as ot_minute from " & tbl_CountDays & " as CountDays where  emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(ot_minute) as ot_minute from " & tbl_CountDays & " as CountDays where  emp_id=TempCountDays.emp_id group by emp_id)) as tot_OT," & _
                                           "iif(isnull((select distinct sum(tot_min) as tot_minute from " & tbl_CountDays & " as CountDays where  emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(tot_min) as tot_minute from " & tbl_CountDays & " as CountDays where  emp_id=TempCountDays.emp_id group by emp_id)) as tot_Minute into " & Emp_days & " from " & tbl_CountDays & " as TempCountDays"
                ' Creates Emp_days. The remaining columns sum cnt_day for codes outside 1001–1007
                ' (tot_Leave), 1003 (tot_holiday), 1001/1002 (tot_WeeklyOff) and 1006 (Total_OD),
                ' and sum ot_minute and tot_min over all rows.
                OleDbSelectCon.ExecuteNonQuery()
                ' tot_att_days adds present, leave, holiday, weekly off and OD only when present
                ' or OD is above zero, and is 0 otherwise. For example, 20+2+1+4+1 gives 28, while
                ' an employee with only weekly offs gets 0.
                OleDbSelectCon.CommandText = "select distinct emp_id,shift_id,tot_present,tot_absent,tot_leave,tot_holiday,iif(tot_present> 0 or total_od>0,(tot_present+ tot_leave+ tot_holiday+tot_weeklyoff+total_OD),0) as tot_att_days,tot_weeklyoff,tot_ot,tot_minute,total_OD into " & Emp_Working_Tra & _
                                           " from " & Emp_days & ""
                OleDbSelectCon.ExecuteNonQuery()

                ' DISTINCT collapses the join's many per-day rows to one per employee, because no
                ' per-day column is selected. Each percentage is count*100/No_Of_Days, so 22.5
                ' present days over 30 gives 75. Minutes become h:mm: 135 gives Int(135/60)=2 and
                ' right('0'+'15',2)='15', so 2:15, while 65 gives 1:05. Branch, Designation,
                ' Department and Machine No are empty strings, and their master joins add no
                ' columns but still drop employees without a match. The iif on employee_lname
                ' stops a null last name from turning the + concatenation Null.
                OleDbSelectCon.CommandText = "select distinct a.emp_id as employee_id,trim(c.Employee_Code) as Employee_Code ,c.card_no," & _
                                             " Trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))) as  [Employee Name]," & _
                                             "'' as Branch ,'' as Designation,'' as Department,'' as [Machine No],i.company_nm as [Company Name],d.disp_name" & _
                                             " as shift,iif(isnull(e.tot_present),0,e.tot_present) as tot_present," & _
                                             "(((iif(isnull(e.tot_present),0,e.tot_present)*100)/(" & No_Of_Days.ToString & "))) as presnt_per ," & _
                                             "iif(isnull(e.tot_absent),0,e.tot_absent) as tot_absent,((iif(isnull(e.tot_absent),0,e.tot_absent)*100)/(" & No_Of_Days.ToString & ")) as absnt_per ," & _
                                             "iif(isnull(e.tot_leave),0,e.tot_leave) as tot_leave,((iif(isnull(e.tot_leave),0,e.tot_leave)*100)/(" & No_Of_Days.ToString & ")) as leave_per," & _
                                             "iif(isnull(e.tot_holiday),0,e.tot_holiday) as tot_holiday,((iif(isnull(e.tot_holiday),0,e.tot_holiday)*100)/(" & No_Of_Days.ToString & ")) as holiday_per," & _
                                             "iif(isnull(e.tot_weeklyoff),0,e.tot_weeklyoff) as tot_weeklyoff,((iif(isnull(e.tot_weeklyoff),0,e.tot_weeklyoff)*100)/(" & No_Of_Days.ToString & ")) as weeklyoff_per," & _
                                             "cstr(Int(e.tot_ot/60))+':'+ right('0'+cstr(int(e.tot_ot) mod 60 ),2) as tot_ot," & _
                                             "iif(isnull(e.total_od),0,e.total_od) as total_od,((iif(isnull(e.total_od),0,e.total_od)*100)/(" & No_Of_Days.ToString & ")) as Od_per," & _
                                             "iif(isnull(e.tot_att_days),0,e.tot_att_days) as tot_att_days,((iif(isnull(e.tot_att_days),0,e.tot_att_days)*100)/(" & No_Of_Days.ToString & ")) as totalDay_per, " & _
                                             "Cstr(int(e.tot_minute/60))+':'+ right('0'+cstr(int(e.tot_minute) mod 60),2) as tot_hour ," & _
                                             "iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(c.employee_code)) as row_num " & _
                                             "  from ((((((((finalday_attendance a " & _
                                             " inner join " & Emp_Master_Tra & " as emp on " & _
                                             " a.emp_id=emp.emp_id) " & _
                                             " inner join emp_common_master b on (a.work_id=b.id and (b.tag_type='LEAVETYPE' or b.tag_type='DAYSTATUS'))) " & _
                                             "inner join employees c on a.emp_id=c.employee_id) " & _
                                             " inner join branch_master f on c.branch_id=f.id) " & _
                                             "inner join emp_common_master g on( c.department_id=g.id and g.tag_type='department')) " & _
                                             "inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id) " & _
                                             "left join " & Emp_Working_Tra & " as e  on a.emp_id=e.emp_id) left join shift_master as d on e.shift_id = d.id " & _
                                             "where (att_month between Cdate(@dt_Start)and Cdate(@dt_End)) order by iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(c.employee_code)) "

                ' The fill has to happen inside the Try, while the connection is open and the
                ' command still holds the transaction.
                InitializeDataAdapter(OleDbSelectCon, "ACCESS")
                ' The result lands in ds_Percentage as the table Dt_Percentage.
                AccessDataAdapter.Fill(ds_Percentage, "Dt_Percentage")
            Catch ex As Exception
                ' The message box shows the error, which is then passed on to the caller.
                MsgBox(ex.Message)
                ' Throw with no operand rethrows the same exception with its stack trace after the
                ' message box, so callers still see the failure.
                Throw
            Finally
                ' No Commit is issued anywhere, so this rolls back after success as well as
                ' failure. It is skipped only when BeginTransaction was never reached.
                If OleDbTran IsNot Nothing Then OleDbTran.Rollback()
                ' Runs on success and failure alike, passing the module-level strConstring and the
                ' caller's employee table to Drop_Table.
                Drop_Table(strConstring, Emp_TableNm)
            End Try
        End Using
        ' Reached only on success, because the Catch block rethrows.
        Return ds_Percentage
    End Function
    ''' <summary>
    ''' Returns a per-day register for each listed employee. Each day has a first-half row checked
    ''' against category rule 12 and a second-half row checked against rule 13. Every row carries a
    ''' status code, personal and organisational details, present days, overtime and a serial number
    ''' ordered by employee code.
    ''' </summary>
    Public Function MySP_Form_12_Detail(ByVal connectionString As String, ByVal Emp_TableNm As String, ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal strDbType As String = "ACCESS") As DataSet
        ' Stays Nothing if Open throws, and the Finally block then skips the rollback.
        Dim OleDbTran As OleDbTransaction
        Dim ds_Form12 As New DataSet
        Dim tbl_CountDays As [String]
        Dim No_Of_Days As Integer
        Dim Emp_days As [String]
        Dim Emp_Master_Tra As String
        Dim Emp_Working_Tra As [String]
        Dim tbl_Test As [String]
        Dim tbl_Test2 As [String]
        Dim tbl_Test3 As [String]
        Emp_Master_Tra = Emp_TableNm
        ' The fixed suffixes keep the six work-table names distinct, and each name must not
        ' already exist when its SELECT ... INTO runs.
        tbl_CountDays = Create_RandomTableName() & "_CountDays"
        Emp_days = Create_RandomTableName() & "_Emp_days"
        Emp_Working_Tra = Create_RandomTableName() & "_Emp_Working_Tra"
        tbl_Test = Create_RandomTableName() & "_Test"
        tbl_Test2 = Create_RandomTableName() & "_Test2"
        tbl_Test3 = Create_RandomTableName() & "_Test3"

        No_Of_Days = DateDiff(DateInterval.Day, dt_Start, dt_End)
        No_Of_Days = No_Of_Days + 1
        Using OleDbConStr As New OleDbConnection(connectionString)
            Dim OleDbSelectCon As New OleDbCommand
            Try
                OleDbConStr.Open()
                '****** Begin the transaction.
                OleDbTran = OleDbConStr.BeginTransaction()
                '****** Point Select CMD to transaction
                OleDbSelectCon.Connection = OleDbConStr
                OleDbSelectCon.Transaction = OleDbTran
                ' Same parameter order as before. The tbl_Test statement below refers to both
                ' placeholders once in each UNION branch.
                OleDbSelectCon.Parameters.Add("@dt_Start", OleDbType.Date, 10).Value = dt_Start
                OleDbSelectCon.Parameters.Add("@dt_End", OleDbType.Date, 10).Value = dt_End
                ' Same first stage as MySP_Performance_Shift: tbl_CountDays holds each day row
                ' with a cnt_day weight of 1.0, 0.5, 0.25 or 0.
                OleDbSelectCon.CommandText = "select distinct Att_month,a.emp_id,a.shift_id,tot_min,break_minute,ot_minute,work_id,day_status," + _
                                             "Switch(day_status= 'Full Day',1.0,day_status= 'Half Day', 0.5,day_status= 'Qtr Day',0.25,true, 0) as cnt_day into "
                OleDbSelectCon.CommandText = OleDbSelectCon.CommandText & tbl_CountDays & _
                                        "  from finalday_attendance a inner join " & Emp_Master_Tra & " as b on " & _
                                        " (a.emp_id=b.emp_id and (cdate(att_month) between Cdate(@dt_Start)and Cdate(@dt_End))) order by Att_month"
                OleDbSelectCon.ExecuteNonQuery()
                ' Unlike MySP_Performance_Shift, shift_id is taken per row, so DISTINCT keeps one
                ' Emp_days row per employee and shift used in the range, each carrying the same
                ' totals. An employee with two shifts therefore matches twice in the later left
                ' join on emp_id.
                OleDbSelectCon.CommandText = "select distinct emp_id,shift_id,iif(isnull((select distinct sum(cnt_day) as Present from " & tbl_CountDays & _
                                             " as CountDays where (work_id=1005 or day_status='Half Day' or day_status='Qtr Day') and work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)),0," & _
                                             "(select distinct sum(cnt_day) as Present from " & tbl_CountDays & " as CountDays where (work_id=1005 or day_status='Half Day' or day_status='Qtr Day') and work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id))" & _
                                             " + iif(isnull((select distinct sum(cnt_day) as Present from " & tbl_CountDays & " as CountDays where tot_min>0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)),0," & _
                                             "(select distinct sum(cnt_day) as Present from " & tbl_CountDays & " as CountDays where tot_min>0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)) as tot_present," & _
                                             "iif(isnull((select distinct sum(cnt_day) as Absent from " & tbl_CountDays & " as CountDays where  (work_id=1004 or day_status='Half Day' or day_status='Qtr Day') and work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Absent from " & tbl_CountDays & " as CountDays where  (work_id=1004 or day_status='Half Day' or day_status='Qtr Day') and work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)) + " & _
                                             "iif(isnull((select distinct sum(cnt_day) as Absent from " & tbl_CountDays & " as CountDays where tot_min=0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Absent from " & tbl_CountDays & " as CountDays where tot_min=0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)) as tot_absent," & _
                                             "iif(isnull((select distinct sum(cnt_day) as Present from " & tbl_CountDays & " as CountDays where work_id not in(1001,1002,1003,1004,1005,1006,1007) and emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Present from " & tbl_CountDays & " as CountDays where work_id not in(1001,1002,1003,1004,1005,1006,1007) and emp_id=TempCountDays.emp_id group by emp_id)) as tot_Leave," & _
                                             "iif(isnull((select distinct sum(cnt_day) as Present from " & tbl_CountDays & " as CountDays where work_id=1003 and emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Present from " & tbl_CountDays & " as CountDays where work_id=1003 and emp_id=TempCountDays.emp_id group by emp_id)) as tot_holiday," & _
                                             "iif(isnull((select distinct sum(cnt_day) as Present from " & tbl_CountDays & " as CountDays where work_id in(1001,1002) and emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Present from " & tbl_CountDays & " as CountDays where work_id in(1001,1002) and emp_id=TempCountDays.emp_id group by emp_id)) as tot_WeeklyOff," & _
                                             "iif(isnull((select distinct sum(cnt_day) as Present from " & tbl_CountDays & " as CountDays where work_id=1006 and emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Present from " & tbl_CountDays & " as CountDays where work_id=1006 and emp_id=TempCountDays.emp_id group by emp_id)) as Total_OD," & _
                                             "iif(isnull((select distinct sum(ot_minute) as ot_minute from " & tbl_CountDays & " as CountDays where  emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(ot_minute) as ot_minute from " & tbl_CountDays & " as CountDays where  emp_id=TempCountDays.emp_id group by emp_id)) as tot_OT," & _
                                             "iif(isnull((select distinct sum(tot_min) as tot_minute from " & tbl_CountDays & " as CountDays where  emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(tot_min) as tot_minute from " & tbl_CountDays & " as CountDays where  emp_id=TempCountDays.emp_id group by emp_id)) as tot_Minute into " & Emp_days & " from " & tbl_CountDays & " as TempCountDays"
                OleDbSelectCon.ExecuteNonQuery()
                ' Same tot_att_days rule as before. Emp_Working_Tra then supplies tot_present and
                ' tot_ot to tbl_Test.
                OleDbSelectCon.CommandText = "select distinct emp_id,shift_id,tot_present,tot_absent,tot_leave,tot_holiday,iif(tot_present> 0 or total_od>0,(tot_present+ tot_leave+ tot_holiday+tot_weeklyoff+total_OD),0) as tot_att_days,tot_weeklyoff,tot_ot,tot_minute,total_OD into " & Emp_Working_Tra & _
                                            " from " & Emp_days & ""
                OleDbSelectCon.ExecuteNonQuery()
                ' The first true Switch pair compares shift_late_minute with the category
                ' threshold j.time_value. Over the threshold on a non-Full Day coded 1004/1005
                ' gives A, and within it gives P. Over it with equal in and out times and display
                ' name P gives MIS. Within it on a worked 1001–1003 day, or a worked partial day
                ' of another code, gives P/ plus the display name. Anything else gives the bare
                ' display name. For example, 20 late minutes against a threshold of 15 on a 1005
                ' Half Day gives A. alw_name keeps the first two letters of the abbreviated
                ' weekday.
                OleDbSelectCon.CommandText = "select * into " & tbl_Test & " from ( " & _
                    "select distinct a.emp_id as employee_id,c.Employee_Code,cdate(a.att_month) as month_date,Left(Format(a.att_month,'ddd'),2) as alw_name,'1st' as I_II_Half," & _
                                    "(Switch((shift_late_minute>j.time_value and (a.work_id in (1004,1005) and a.day_status<>'Full Day')) ,'A'," & _
                                    "(shift_late_minute<=j.time_value and (a.work_id in (1004,1005) and a.day_status<>'Full Day')) , 'P'," & _
                                    "(shift_late_minute>j.time_value and (a.in_time=a.out_time and b.disp_name='P')) ,'MIS'," & _
                                    "(shift_late_minute<=j.time_value and a.work_id in (1001,1002,1003) and tot_min>0) , 'P/'+iif(isnull(b.disp_name),'',b.disp_name)," & _
                                    "(shift_late_minute<=j.time_value and a.work_id not in  (1001,1002,1003,1004,1005) and a.day_status<>'Full Day' and tot_min>0) , 'P/'+iif(isnull(b.disp_name),'',b.disp_name) ,True, iif(isnull(b.disp_name),'',b.disp_name)))as day_status,"
                ' The inner joins to branch, department, designation, company, shift and category
                ' rule 12 drop any day row that lacks a match. The iif calls on the last names
                ' stop a null from turning the + concatenation Null. tot_ot becomes h:mm, so 135
                ' minutes gives 2:15.
                OleDbSelectCon.CommandText = OleDbSelectCon.CommandText & _
                                             "Trim(c.employee_fname + ' ' + iif(isnull(c.employee_lname),'',c.employee_lname)) as  [Employee Name]," & _
                                             "Trim(c.father_fname + ' ' + iif(isnull(c.father_lname),'',c.father_lname)) as [Father Name],Trim(f.name) as Branch ,Trim(h.name) as Designation,Trim(g.name) as Department,trim(c.card_no) as [Machine No],Trim(i.company_nm) as [Company Name],d.disp_name as shift," & _
                                             "iif(isnull(e.tot_present),0,e.tot_present) as tot_present,cstr(Int(e.tot_ot/60))+':'+ right('0'+cstr(int(e.tot_ot) mod 60 ),2) as tot_ot from (((((((((finalday_attendance a  " & _
                                             "inner join " & Emp_Master_Tra & " as  emp on  a.emp_id=emp.emp_id)  " & _
                                             "inner join emp_common_master b on (a.work_id=b.id and (b.tag_type='LEAVETYPE' or b.tag_type='DAYSTATUS'))) " & _
                                             "inner join employees c on a.emp_id=c.employee_id)  " & _
                                             "inner join branch_master f on c.branch_id=f.id) " & _
                                             "inner join emp_common_master g on( c.department_id=g.id and g.tag_type='department')) " & _
                                             "inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) " & _
                                             "inner join company_detail i on c.comp_id=i.id) inner join shift_master d on a.shift_id=d.id)" & _
                                             "inner join category_master_tra j on (c.category_id=j.id and rule_id=12))" & _
                                             "Left Join " & Emp_Working_Tra & "  as e  on a.emp_id=e.emp_id" & _
                                             " where (att_month between Cdate(@dt_Start)and Cdate(@dt_End))  " & _
                                             "  Union " & _
                                             "  select" & _
                                             " distinct a.emp_id as employee_id,c.Employee_Code,cdate(a.att_month) as month_date,Left(Format(a.att_month,'ddd'),2) as alw_name,'2nd' as I_II_Half," & _
                                             "(Switch((shift_late_minute>j.time_value and (a.work_id in (1004,1005) and a.day_status<>'Full Day')) ,'A'," & _
                                             "(shift_late_minute<=j.time_value and (a.work_id in (1004,1005) and a.day_status<>'Full Day')) , 'P'," & _
                                             "(shift_late_minute>j.time_value and (a.in_time=a.out_time and b.disp_name='P')) ,'MIS'," & _
                                             "(shift_late_minute<=j.time_value and a.work_id in (1001,1002,1003) and tot_min>0) , 'P/'+iif(isnull(b.disp_name),'',b.disp_name)," & _
                                             "(shift_late_minute<=j.time_value and a.work_id not in  (1001,1002,1003,1004,1005) and a.day_status<>'Full Day' and tot_min>0) , 'P/'+iif(isnull(b.disp_name),'',b.disp_name) ,True, iif(isnull(b.disp_name),'',b.disp_name)))as day_status,"
                ' The second branch repeats the first with '2nd' and rule_id 13. UNION removes
                ' duplicate rows, but the differing I_II_Half literal means a 1st row never merges
                ' with a 2nd row.
                OleDbSelectCon.CommandText = OleDbSelectCon.CommandText & _
                                             "Trim(c.employee_fname + ' ' + iif(isnull(c.employee_lname),'',c.employee_lname)) as  [Employee Name]," & _
                                             "Trim(c.father_fname + ' ' + iif(isnull(c.father_lname),'',c.father_lname)) as [Father Name],Trim(f.name) as Branch ,Trim(h.name) as Designation,Trim(g.name) as Department,trim(c.card_no) as [Machine No],Trim(i.company_nm) as [Company Name],d.disp_name as shift," & _
                                             "iif(isnull(e.tot_present),0,e.tot_present) as tot_present,cstr(Int(e.tot_ot/60))+':'+ right('0'+cstr(int(e.tot_ot) mod 60 ),2) as tot_ot from (((((((((finalday_attendance a  " & _
                                             "inner join " & Emp_Master_Tra & " as emp on  a.emp_id=emp.emp_id)  " & _
                                             "inner join emp_common_master b on (a.work_id=b.id and (b.tag_type='LEAVETYPE' or b.tag_type='DAYSTATUS'))) " & _
                                             "inner join employees c on a.emp_id=c.employee_id)  " & _
                                             "inner join branch_master f on c.branch_id=f.id) " & _
                                             "inner join emp_common_master g on( c.department_id=g.id and g.tag_type='department')) " & _
                                             "inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) " & _
                                             "inner join company_detail i on c.comp_id=i.id) inner join shift_master d on a.shift_id=d.id)" & _
                                             "inner join category_master_tra j on (c.category_id=j.id and rule_id=13))" & _
                                              "left join " & Emp_Working_Tra & "  as e  on a.emp_id=e.emp_id" & _
                                             " where (att_month between Cdate(@dt_Start)and Cdate(@dt_End))  )"
                ' Creates tbl_Test, which both the ranking queries and the final query read.
                OleDbSelectCon.ExecuteNonQuery()

                ' tbl_Test2 holds each distinct employee code once, with its sort key. A numeric
                ' code such as 123 is left-padded with zeros to 49 characters, so as text it sorts
                ' after a padded 45, just as 123 follows 45 numerically. Non-numeric codes are
                ' only trimmed.
                OleDbSelectCon.CommandText = "select  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code)) as row_num ,a.employee_code  " & _
                    " into " & tbl_Test2 & "  " & _
                    " from    " & tbl_Test & " as a  group by iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code)),employee_code  order by iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  "
                ' Must run before the ranking query, which counts rows of tbl_Test2.
                OleDbSelectCon.ExecuteNonQuery()

                ' Sno counts the keys less than or equal to the row's own key, which gives a
                ' 1-based rank without a row-number function. Keys ordered K1<K2<K3 get 1, 2 and
                ' 3.
                OleDbSelectCon.CommandText = "select  a.*,(select count(*) from  " & tbl_Test2 & "  where a.row_num>=row_num) as Sno" & _
                    " into " & tbl_Test3 & " from " & tbl_Test2 & " as a"
                ' Creates tbl_Test3, which the final query joins by employee_code.
                OleDbSelectCon.ExecuteNonQuery()

                ' Each day row of tbl_Test receives its employee's Sno and row_num through a left
                ' join on employee_code, so all rows of one employee share one serial number.
                OleDbSelectCon.CommandText = "select a.*,b.Sno,b.row_num" & _
                                             " from   " & tbl_Test & " as a left join " & tbl_Test3 & " as b on a.employee_code = b.employee_code"
                ' As in MySP_Performance_Shift, the fill runs inside the Try while the connection
                ' is open and the transaction is still held.
                InitializeDataAdapter(OleDbSelectCon, "ACCESS")
                ' The result is returned under the table name Salary_Report.
                AccessDataAdapter.Fill(ds_Form12, "Salary_Report")
            Catch ex As Exception
                MsgBox(ex.Message)
                ' Rethrows the original exception after the message box, so ds_Form12 is not
                ' returned on failure.
                Throw
            Finally
                ' No Commit is issued, so this rolls back after success as well as failure, unless
                ' BeginTransaction was never reached.
                If OleDbTran IsNot Nothing Then OleDbTran.Rollback()
                ' Runs whether the report succeeded or failed, handing the caller's employee table
                ' and strConstring to Drop_Table.
                Drop_Table(strConstring, Emp_TableNm)
            End Try
        End Using
        ' Reached only on success, because the Catch block rethrows.
        Return ds_Form12
    End Function
End Module
