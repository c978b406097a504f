' Builds attendance summaries for the employees listed in a caller-supplied table over an
' inclusive date range, reading finalday_attendance through OLE DB. Both functions run the same
' chain of SELECT INTO statements on one connection and transaction, with each step reading the
' table the previous one created: day weights per attendance row, then per-employee totals, then a
' working-days figure. The first function joins those totals to employee master data for
' categories with rule_id 12. The second turns them into percentages of the day count and returns
' per-employee or per-department rows depending on Tag. Each returns its rows in a DataSet table
' named Dt_Percentage, rolls the transaction back instead of committing, and passes the employee
' table name to Drop_Table on the way out.
Partial Module DalModuleFunction


    ''' <summary>
    ''' Returns one row per listed employee who has attendance in the range and a category with
    ''' rule_id 12, joining identity columns from the master tables to totals from the temporary
    ''' chain. Emp_TableNm must already exist with an emp_id column, since every step joins on it,
    ''' and it is handed to Drop_Table whether the call succeeds or fails.
    ''' </summary>
    Function MySP_Form_12_Summary(ByVal connectionString As String, ByVal Emp_TableNm As String, ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal strDbType As String = "ACCESS") As DataSet

        ' Starts as Nothing so the Finally block can tell whether BeginTransaction was reached; a
        ' failure in Open leaves it unset.
        Dim AccessTransaction As System.Data.OleDb.OleDbTransaction = Nothing
        Dim strTempCountDays, strTempEmpCode, strTempEmpWorking, strTempAttendance As String
        Dim CountDays As Integer
        Dim strTempEmp_Tbl As String
        Dim DsPercentage As New DataSet
        strTempEmp_Tbl = Emp_TableNm
        ' SELECT INTO cannot target a table that already exists, so each intermediate table gets
        ' its own name from Create_RandomTableName plus a suffix marking its step.
        strTempCountDays = Create_RandomTableName() & "_CountDays"

        strTempEmpCode = Create_RandomTableName() & "_Emp_days"
        strTempEmpWorking = Create_RandomTableName() & "_Emp_Working_Tra"

        CountDays = DateDiff(DateInterval.Day, dt_Start, dt_End) + 1

        Using AccessConnection As New System.Data.OleDb.OleDbConnection(connectionString)

            Dim AccessCommand As New System.Data.OleDb.OleDbCommand
            Try
                AccessConnection.Open()
                ' All the SELECT INTO statements and the final read run inside this transaction,
                ' which the Finally block only ever rolls back.
                AccessTransaction = AccessConnection.BeginTransaction()
                AccessCommand.Connection = AccessConnection
                AccessCommand.Transaction = AccessTransaction
                ' OleDb binds parameters by position, not by name, so these two must stay in this
                ' order; every query that uses them mentions @dt_Start before @dt_End, once each.
                AccessCommand.Parameters.Add("@dt_Start", System.Data.OleDb.OleDbType.Date, 10).Value = dt_Start
                AccessCommand.Parameters.Add("@dt_End", System.Data.OleDb.OleDbType.Date, 10).Value = dt_End

                'Day count at a time
                AccessCommand.CommandText = "select distinct Att_month,a.emp_id,tot_min,break_minute,ot_minute,work_id,day_status,Switch(day_status= 'Full Day',1.0," & _
                "day_status= 'Half Day', 0.5,day_status= 'Qtr Day',0.25,true, 0) as cnt_day into " & strTempCountDays & "  from " & _
                " finalday_attendance a inner join " & strTempEmp_Tbl & " b on " & _
                " (a.emp_id=b.emp_id and (att_month between Cdate(@dt_Start)and Cdate(@dt_End))) order by Att_month "
                ' Produces one row per distinct attendance row of a listed employee in the range,
                ' with cnt_day weighting its day_status: Full Day counts 1, Half Day 0.5, Qtr Day
                ' 0.25 and any other status 0. Every later total adds up these weights.
                AccessCommand.ExecuteNonQuery()


                ' Collapses the weighted rows to one row per employee. Each column is a correlated
                ' subquery repeated inside iif(isnull(...),0,...), so an employee with no matching
                ' rows gets 0 rather than Null and later additions stay numeric. tot_present adds
                ' rows with work_id 1005, or 1004 rows that are half or quarter days, plus partial
                ' days outside 1001 to 1005 with tot_min above zero. tot_absent mirrors this with
                ' 1004 and tot_min equal to zero. So a Half Day row with work_id 1004 adds 0.5 to
                ' both. tot_OT and tot_Minute sum raw minutes.
                AccessCommand.CommandText = "select distinct emp_id,iif(isnull((select distinct sum(cnt_day) as Present from  " & strTempCountDays & _
                " where (work_id=1005 or day_status='Half Day' or day_status='Qtr Day') and  work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id))," & _
                "0,(select distinct sum(cnt_day) as Present from   " & strTempCountDays & " where (work_id=1005 or day_status='Half Day' or day_status='Qtr Day') and  work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)) + iif(isnull((select distinct sum(cnt_day) as " & _
                " Present from " & strTempCountDays & " where tot_min>0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005)  and emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Present from" & _
                " " & strTempCountDays & " where tot_min>0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005)  and emp_id=TempCountDays.emp_id group by emp_id)) as tot_present," & _
                "iif(isnull((select distinct sum(cnt_day) as Absent from  " & strTempCountDays & " where  (work_id=1004 or day_status='Half Day' or day_status='Qtr Day') and  work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id))," & _
                "0,(select distinct sum(cnt_day) as Absent from   " & strTempCountDays & " where  (work_id=1004 or day_status='Half Day' or day_status='Qtr Day') and  work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)) + iif(isnull((select distinct sum(cnt_day) as " & _
                " Absent from  " & strTempCountDays & " where tot_min=0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005) and  emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Absent from  " & strTempCountDays & _
                " where tot_min=0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005)  and emp_id=TempCountDays.emp_id group by emp_id)) as tot_absent," & _
                "iif(isnull((select distinct sum(cnt_day) as Present from  " & strTempCountDays & " where work_id not in(1001,1002,1003,1004,1005,1006,1007) and  emp_id=TempCountDays.emp_id group by emp_id))," & _
                "0,(select distinct sum(cnt_day) as Present from  " & strTempCountDays & " where work_id not in(1001,1002,1003,1004,1005,1006,1007) and  emp_id=TempCountDays.emp_id group by emp_id)) as tot_Leave," & _
                "iif(isnull((select distinct sum(cnt_day) as Present from  " & strTempCountDays & " where work_id=1003 and emp_id=TempCountDays.emp_id group by emp_id)),0,(select " & _
                " distinct sum(cnt_day) as Present from  " & strTempCountDays & " where work_id=1003 and emp_id=TempCountDays.emp_id group by emp_id)) as " & _
                " tot_holiday,iif(isnull((select distinct sum(cnt_day) as Present from  " & strTempCountDays & " where work_id in(1001,1002) and emp_id=TempCountDays.emp_id group by " & _
                " emp_id)),0,(select distinct sum(cnt_day) as Present from  " & strTempCountDays & " where work_id in(1001,1002) and emp_id=TempCountDays.emp_id group by  emp_id)" & _
                ") as tot_WeeklyOff,iif(isnull((select distinct sum(cnt_day) as Present from  " & strTempCountDays & " where work_id=1006 and emp_id=TempCountDays.emp_id group" & _
                " by emp_id)),0,(select  distinct sum(cnt_day) as Present from   " & strTempCountDays & " where work_id=1006 and emp_id=TempCountDays.emp_id group " & _
                "by emp_id)) as  Total_OD,iif(isnull((select distinct sum(ot_minute) as ot_minute from  " & strTempCountDays & " where  emp_id=TempCountDays.emp_id " & _
                "group by emp_id)),0,(select distinct sum (ot_minute) as ot_minute from  " & strTempCountDays & " where  emp_id=TempCountDays.emp_id " & _
                "group by emp_id)) as tot_OT,iif(isnull((select distinct sum(tot_min) as tot_minute from " & strTempCountDays & " where  emp_id=TempCountDays.emp_id" & _
                " group by emp_id)),0,(select distinct sum (tot_min) as tot_minute from  " & strTempCountDays & " where  emp_id=TempCountDays.emp_id" & _
                " group by emp_id)) as tot_Minute into " & strTempEmpCode & " from " & strTempCountDays & " as TempCountDays group by TempCountDays.emp_id"
                AccessCommand.ExecuteNonQuery()

                ' tot_att_days adds present, leave, holiday, weekly off and OD days, but only when
                ' the employee has some presence or OD; otherwise it is 0. Example: present 20,
                ' leave 2, holiday 1, weekly off 4 and OD 0 give 27. Present 0 and OD 0 give 0,
                ' even with 4 weekly offs.
                AccessCommand.CommandText = "select distinct emp_id,tot_present,tot_absent,tot_leave,tot_holiday,iif(tot_present> 0 or total_od>0," & _
                "(tot_present+ tot_leave+ tot_holiday+tot_weeklyoff+total_OD),0) as  tot_att_days,tot_weeklyoff," & _
                "tot_ot,tot_minute,total_OD  into " & strTempEmpWorking & " from " & strTempEmpCode
                AccessCommand.ExecuteNonQuery()

                ' Access needs each pair of joined tables in its own parentheses, hence the
                ' nesting. The inner joins drop attendance rows whose work_id has no LEAVETYPE or
                ' DAYSTATUS entry and employees whose category lacks rule_id 12. DISTINCT folds
                ' the remaining daily rows into one per employee, because every selected column is
                ' employee-level. [days] is present plus OD and [ded_rate] is holiday plus weekly
                ' off. [paid] shows OT minutes as hours:minutes, so 135 becomes 2:15. row_num
                ' left-pads numeric codes with zeros to 49 characters so they sort by value,
                ' putting 7 before 12.
                AccessCommand.CommandText = "select distinct a.emp_id as employee_id,trim(c.Employee_Code) as Employee_Code,trim(c.card_no) as [Card No]," & _
                "Trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))) as  [Employee Name],Trim(c.father_fname + ' ' + iif(isnull(c.father_lname),'',c.father_lname)) as [Father Name],Trim(f.name) as location" & _
                " ,Trim(h.name) as Designation,Trim(g.name) as Department,trim(c.machine_no) as [Machine No],Trim(i.company_nm) as [Company Name],(e.tot_present+e.total_OD) as [days],(iif(isnull(e.tot_ot),0,e.tot_ot)\60 & ':' " & _
                " & Format(iif(isnull(e.tot_ot),0,e.tot_ot) Mod 60,'00')) as [paid],(e.tot_holiday+e.tot_weeklyoff) as [ded_rate]," & _
                "iif(isnull(d.disp_name),'',d.disp_name)as  [day_status],iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(c.employee_code)) as row_num " & _
                " from (((((((((finalday_attendance a  inner join " & strTempEmp_Tbl & _
                " as emp on  a.emp_id=emp.emp_id)  inner join emp_common_master b on (a.work_id=b.id and (b.tag_type='LEAVETYPE' or b.tag_type='DAYSTATUS')))" & _
                " inner join employees c on a.emp_id=c.employee_id)  inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on( c.department_id=g.id and" & _
                " g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id)" & _
                " inner join shift_master d on c.shift_id=d.id)inner join category_master_tra j on (c.category_id=j.id and rule_id=12))Left Join " & strTempEmpWorking & _
                " as e  on a.emp_id=e.emp_id where (att_month between Cdate(@dt_Start)and Cdate(@dt_End))  order by iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(c.employee_code)) "

                ' InitializeDataAdapter receives the finished command, and the Fill below reads
                ' AccessDataAdapter, which is declared outside this function; the two calls depend
                ' on each other and must stay in this order.
                InitializeDataAdapter(AccessCommand, "ACCESS")

                ' Fill copies the rows into DsPercentage in memory, so they survive the rollback
                ' that follows in Finally.
                AccessDataAdapter.Fill(DsPercentage, "Dt_Percentage")

            Catch ex As Exception
                ' The error is shown and then rethrown, so the caller does not get an empty or
                ' partly filled DataSet.
                MsgBox(ex.Message)
                Throw
            Finally
                ' Nothing is ever committed; the rollback runs on success too, after Fill has
                ' already read the rows.
                If AccessTransaction IsNot Nothing Then
                    AccessTransaction.Rollback()
                End If
                ' Uses the module's strConstring rather than the connectionString argument, so
                ' both must name the same database for this to reach the caller's table. It runs
                ' on every exit, including after the rethrow above.
                Drop_Table(strConstring, Emp_TableNm)
            End Try
        End Using
        Return DsPercentage
    End Function

    ''' <summary>
    ''' Runs the same three temporary steps as MySP_Form_12_Summary without its rule_id 12 filter,
    ''' then stores per-employee counts and their share of the range in a fourth table. Tag,
    ''' compared case-insensitively, picks the returned shape: E gives one row per employee and D
    ''' one row per department and company. Any other value leaves the fourth table's SELECT INTO as
    ''' the command text that Fill runs.
    ''' </summary>
    Function MySP_Performance_Percentage(ByVal connectionString As String, ByVal Emp_TableNm As String, ByVal dt_Start As Date, ByVal dt_End As Date, ByVal Tag As String, Optional ByVal strDbType As String = "ACCESS") As DataSet

        Dim AccessTransaction As System.Data.OleDb.OleDbTransaction = Nothing
        Dim strTempCountDays, strTempEmpCode, strTempEmpWorking, strTempAttendance, strTempEmpWorkSummary As String
        Dim CountDays As Integer
        Dim strTempEmp_Tbl As String
        Dim DsPercentage As New DataSet
        strTempEmp_Tbl = Emp_TableNm
        strTempCountDays = Create_RandomTableName() & "_CountDays"

        strTempEmpCode = Create_RandomTableName() & "_Emp_days"
        strTempEmpWorking = Create_RandomTableName() & "_Emp_Working_Tra"
        ' This fourth table holds the per-employee figures and percentages that both Tag branches
        ' read.
        strTempEmpWorkSummary = Create_RandomTableName() & "_Emp_Summary"

        ' The range is inclusive, so equal dates give 1 and dates thirty days apart give 31. This
        ' is the percentage denominator below, so an end date before the start makes it zero or
        ' less.
        CountDays = DateDiff(DateInterval.Day, dt_Start, dt_End) + 1

        Using AccessConnection As New System.Data.OleDb.OleDbConnection(connectionString)

            Dim AccessCommand As New System.Data.OleDb.OleDbCommand

            Try
                AccessConnection.Open()
                AccessTransaction = AccessConnection.BeginTransaction()
                AccessCommand.Connection = AccessConnection
                AccessCommand.Transaction = AccessTransaction
                AccessCommand.Parameters.Add("@dt_Start", System.Data.OleDb.OleDbType.Date, 10).Value = dt_Start
                AccessCommand.Parameters.Add("@dt_End", System.Data.OleDb.OleDbType.Date, 10).Value = dt_End

                'Day count at a time
                AccessCommand.CommandText = "select distinct Att_month,a.emp_id,tot_min,break_minute,ot_minute,work_id,day_status,Switch(day_status= 'Full Day',1.0," & _
                "day_status= 'Half Day', 0.5,day_status= 'Qtr Day',0.25,true, 0) as cnt_day into " & strTempCountDays & "  from " & _
                " finalday_attendance a inner join " & strTempEmp_Tbl & " b on " & _
                " (a.emp_id=b.emp_id and (att_month between Cdate(@dt_Start)and Cdate(@dt_End))) order by Att_month "
                ' The same day-weight step as in MySP_Form_12_Summary; the statements after it
                ' read the table it creates, so it must run first.
                AccessCommand.ExecuteNonQuery()

                AccessCommand.CommandText = "select distinct emp_id,iif(isnull((select distinct sum(cnt_day) as Present from  " & strTempCountDays & _
                " where (work_id=1005 or day_status='Half Day' or day_status='Qtr Day') and  work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id))," & _
                "0,(select distinct sum(cnt_day) as Present from   " & strTempCountDays & " where (work_id=1005 or day_status='Half Day' or day_status='Qtr Day') and  work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)) + iif(isnull((select distinct sum(cnt_day) as " & _
                " Present from " & strTempCountDays & " where tot_min>0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005)  and emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Present from" & _
                " " & strTempCountDays & " where tot_min>0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005)  and emp_id=TempCountDays.emp_id group by emp_id)) as tot_present," & _
                "iif(isnull((select distinct sum(cnt_day) as Absent from  " & strTempCountDays & " where  (work_id=1004 or day_status='Half Day' or day_status='Qtr Day') and  work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id))," & _
                "0,(select distinct sum(cnt_day) as Absent from   " & strTempCountDays & " where  (work_id=1004 or day_status='Half Day' or day_status='Qtr Day') and  work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)) + iif(isnull((select distinct sum(cnt_day) as " & _
                " Absent from  " & strTempCountDays & " where tot_min=0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005) and  emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Absent from  " & strTempCountDays & _
                " where tot_min=0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005)  and emp_id=TempCountDays.emp_id group by emp_id)) as tot_absent," & _
                "iif(isnull((select distinct sum(cnt_day) as Present from  " & strTempCountDays & " where work_id not in(1001,1002,1003,1004,1005,1006,1007) and  emp_id=TempCountDays.emp_id group by emp_id))," & _
                "0,(select distinct sum(cnt_day) as Present from  " & strTempCountDays & " where work_id not in(1001,1002,1003,1004,1005,1006,1007) and  emp_id=TempCountDays.emp_id group by emp_id)) as tot_Leave," & _
                "iif(isnull((select distinct sum(cnt_day) as Present from  " & strTempCountDays & " where work_id=1003 and emp_id=TempCountDays.emp_id group by emp_id)),0,(select " & _
                " distinct sum(cnt_day) as Present from  " & strTempCountDays & " where work_id=1003 and emp_id=TempCountDays.emp_id group by emp_id)) as " & _
                " tot_holiday,iif(isnull((select distinct sum(cnt_day) as Present from  " & strTempCountDays & " where work_id in(1001,1002) and emp_id=TempCountDays.emp_id group by " & _
                " emp_id)),0,(select distinct sum(cnt_day) as Present from  " & strTempCountDays & " where work_id in(1001,1002) and emp_id=TempCountDays.emp_id group by  emp_id)" & _
                ") as tot_WeeklyOff,iif(isnull((select distinct sum(cnt_day) as Present from  " & strTempCountDays & " where work_id=1006 and emp_id=TempCountDays.emp_id group" & _
                " by emp_id)),0,(select  distinct sum(cnt_day) as Present from   " & strTempCountDays & " where work_id=1006 and emp_id=TempCountDays.emp_id group " & _
                "by emp_id)) as  Total_OD,iif(isnull((select distinct sum(ot_minute) as ot_minute from  " & strTempCountDays & " where  emp_id=TempCountDays.emp_id " & _
                "group by emp_id)),0,(select distinct sum (ot_minute) as ot_minute from  " & strTempCountDays & " where  emp_id=TempCountDays.emp_id " & _
                "group by emp_id)) as tot_OT,iif(isnull((select distinct sum(tot_min) as tot_minute from " & strTempCountDays & " where  emp_id=TempCountDays.emp_id" & _
                " group by emp_id)),0,(select distinct sum (tot_min) as tot_minute from  " & strTempCountDays & " where  emp_id=TempCountDays.emp_id" & _
                " group by emp_id)) as tot_Minute into " & strTempEmpCode & " from " & strTempCountDays & " as TempCountDays group by TempCountDays.emp_id"
                ' Builds the per-employee totals exactly as MySP_Form_12_Summary does, including
                ' the Null-to-0 guards on every column.
                AccessCommand.ExecuteNonQuery()

                AccessCommand.CommandText = "select distinct emp_id,tot_present,tot_absent,tot_leave,tot_holiday,iif(tot_present> 0 or total_od>0," & _
                "(tot_present+ tot_leave+ tot_holiday+tot_weeklyoff+total_OD),0) as  tot_att_days,tot_weeklyoff," & _
                "tot_ot,tot_minute,total_OD  into " & strTempEmpWorking & " from " & strTempEmpCode
                AccessCommand.ExecuteNonQuery()

                ' Each percentage is the count times 100 over CountDays, after Null counts become
                ' 0; 15.5 present days in a 31-day range give presnt_per 50. ot stays in raw
                ' minutes and is formatted later, while tot_hour is formatted here, so 2530
                ' minutes give 42:10. Unlike the first function, shift_master joins on the
                ' attendance row's shift_id and serves only as a filter, and DISTINCT again folds
                ' daily rows into one per employee.
                AccessCommand.CommandText = "select distinct a.emp_id as employee_id,trim(c.Employee_Code) as Employee_Code,c.card_no, " & _
                "Trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))) as  [Employee Name],Trim(f.name) as [Branch]," & _
                " Trim(g.name)  as [Department], Trim(h.name) as  [Designation],c.machine_no as [Machine No],Trim(i.company_nm) as [Company Name]," & _
                "iif(isnull(e.tot_present),0,e.tot_present) as tot_present," & _
                "(((iif(isnull(e.tot_present),0,e.tot_present)*100)/(" & CountDays.ToString & "))) as presnt_per ," & _
                "iif(isnull(e.tot_absent),0,e.tot_absent) as tot_absent,((iif(isnull(e.tot_absent),0,e.tot_absent)*100)/(" & CountDays.ToString & ")) as absnt_per ," & _
                "iif(isnull(e.tot_leave),0,e.tot_leave) as tot_leave,((iif(isnull(e.tot_leave),0,e.tot_leave)*100)/(" & CountDays.ToString & ")) as leave_per," & _
                "iif(isnull(e.tot_holiday),0,e.tot_holiday) as tot_holiday,((iif(isnull(e.tot_holiday),0,e.tot_holiday)*100)/(" & CountDays.ToString & ")) as holiday_per," & _
                "iif(isnull(e.tot_weeklyoff),0,e.tot_weeklyoff) as tot_weeklyoff,((iif(isnull(e.tot_weeklyoff),0,e.tot_weeklyoff)*100)/(" & CountDays.ToString & ")) as weeklyoff_per," & _
                "e.tot_ot as ot,iif(isnull(e.total_od),0,e.total_od) as total_od,((iif(isnull(e.total_od),0,e.total_od)*100)/(" & CountDays.ToString & ")) as Od_per," & _
                "iif(isnull(e.tot_att_days),0,e.tot_att_days) as tot_att_days,((iif(isnull(e.tot_att_days),0,e.tot_att_days)*100)/(" & CountDays.ToString & ")) as totalDay_per,(e.tot_minute\60 &':'" & _
                 "& Format(e.tot_minute Mod 60,'00')) as tot_hour  into " & strTempEmpWorkSummary & "  from ((((((((finalday_attendance a  inner join " & strTempEmp_Tbl & _
                 " as emp on  a.emp_id=emp.emp_id)  inner join emp_common_master b on (a.work_id=b.id and (b.tag_type='LEAVETYPE' or b.tag_type='DAYSTATUS')))" & _
                  " inner join employees c on a.emp_id=c.employee_id)  inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on( c.department_id=g.id and" & _
            " g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id) " & _
            " inner join shift_master d on a.shift_id=d.id) Left Join " & strTempEmpWorking & _
       " as e  on a.emp_id=e.emp_id where (att_month between Cdate(@dt_Start)and Cdate(@dt_End))"

                ' Creates the summary table that both Tag branches read, so it must exist before
                ' the Select Case command runs.
                AccessCommand.ExecuteNonQuery()
                Select Case Tag.ToUpper

                    Case "E"
                        ' Returns every summary column plus OT as hours:minutes, ordered by the
                        ' same zero-padded code key as MySP_Form_12_Summary so numeric codes sort
                        ' by value.
                        AccessCommand.CommandText = "select *,(ot\60 &':'& Format(ot Mod 60,'00')) as tot_ot,iif(isnumeric(trim(employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(employee_code))   as Row_num from " & strTempEmpWorkSummary & _
                        " order by iif(isnumeric(trim(employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(employee_code))"
                    Case "D"
                        ' Department percentages divide by CountDays times the department's
                        ' employee count, so 248 present days among 10 employees over 31 days give
                        ' 248*100/310 = 80. The empty Branch, Designation and Machine No columns
                        ' keep those column names present in department rows.
                        AccessCommand.CommandText = "select distinct count(employee_id) as total_emp, [Department],[Company Name],'' as [Branch],'' as [Designation],'' as [Machine No]," & _
                        "sum(iif(isnull(tot_present),0,tot_present)) as tot_present,((sum(iif(isnull(tot_present),0,tot_present))*100)/(" & CountDays.ToString & "*count( employee_id))) as presnt_per ," & _
                    "sum(iif(isnull(tot_absent),0,tot_absent)) as tot_absent,((sum(iif(isnull(tot_absent),0,tot_absent))*100)/(" & CountDays.ToString & "*count(" & _
                    " employee_id))) as absnt_per ,sum(iif(isnull(tot_leave),0,tot_leave)) as tot_leave,((sum(iif(isnull(tot_leave),0,tot_leave))*100)/(" & CountDays.ToString & _
                    "*count( employee_id))) as leave_per,sum(iif(isnull(tot_holiday),0,tot_holiday)) as tot_holiday,((sum(iif(isnull(tot_holiday),0,tot_holiday))*100)/(" & CountDays.ToString & _
                    "*count(employee_id))) as holiday_per,sum(iif(isnull(tot_weeklyoff),0,tot_weeklyoff)) as tot_weeklyoff,((sum(iif(isnull(tot_weeklyoff),0,tot_weeklyoff))*100)/(" & CountDays.ToString & _
                    "*count( employee_id))) as weeklyoff_per,sum(iif(isnull(total_od),0,total_od)) as total_od,((sum(iif(isnull(total_od),0,total_od))*100)/(" & CountDays.ToString & "*count( employee_id))) as Od_per," & _
                    "sum(iif(isnull(tot_att_days),0,tot_att_days)) as tot_att_days,((sum(iif(isnull(tot_att_days),0,tot_att_days))*100)/(" & CountDays.ToString & "*count(employee_id))) as  totalDay_per,(sum(ot)\60 &':'& Format(sum(ot) Mod 60,'00')) as tot_ot  from " & strTempEmpWorkSummary & _
                    " group by Department ,[Company Name] order by Department"

                End Select
                ' The adapter is built from whichever command text the Tag branch left in place.
                InitializeDataAdapter(AccessCommand, "ACCESS")

                AccessDataAdapter.Fill(DsPercentage, "Dt_Percentage")

            Catch ex As Exception
                MsgBox(ex.Message)
                Throw
            Finally
                ' The same rollback and Drop_Table cleanup as MySP_Form_12_Summary, with the same
                ' reliance on strConstring naming the database that holds Emp_TableNm.
                If AccessTransaction IsNot Nothing Then
                    AccessTransaction.Rollback()
                End If
                Drop_Table(strConstring, Emp_TableNm)
            End Try
        End Using
        Return DsPercentage
    End Function


End Module
