' Builds attendance report DataSets from Access tables over OleDb, limited to the employees listed
' by emp_id in a table the caller names and to days whose att_month lies between the two dates,
' both ends included. The first function works in steps: it writes per-day day counts, then
' per-employee totals, then attendance days into three randomly named work tables, and finally
' joins each day's attendance row to those totals. The second function picks one of five aggregate
' queries by tag. Both show any error with MsgBox and return the DataSet as it stands, and both
' drop the caller's employee table in Finally.
Imports System.Data.OleDb

Partial Module DalModuleFunction

#Region "Performace Report"

    ''' <summary>
    ''' Returns a DataSet with one "Salary_Report" table holding a row per employee per attendance
    ''' day in the range, each row also carrying that employee's period totals.
    ''' </summary>
    Public Function MySP_PerformanceReg(ByVal connectionString As String, ByVal Emp_TableNm As String, ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim cmd As OleDbCommand
        Dim DS As DataSet
        Dim tran As OleDbTransaction
        Dim TempEmp_CountDays As String
        Dim TempEmp_days As String
        Dim TmpEmp_Working_Tra As String
        Dim TmpEmp_tableNm As String


        DS = New DataSet

        TmpEmp_tableNm = Emp_TableNm
        ' Each work table gets its own Create_RandomTableName prefix plus a suffix, so each call
        ' writes to its own work tables instead of fixed names.
        TempEmp_CountDays = Create_RandomTableName() & "_CountDays"
        TempEmp_days = Create_RandomTableName() & "_Emp_days"
        TmpEmp_Working_Tra = Create_RandomTableName() & "_Emp_Working_Tra"

        Using cnn As New OleDbConnection(connectionString)


            cmd = New OleDbCommand
            Try
                cnn.Open()

                ' The transaction is begun before any statement runs, and the Finally block below
                ' always rolls it back, even after a successful fill, so nothing written through
                ' it is committed.
                tran = cnn.BeginTransaction()

                cmd.Connection = cnn

                ' OleDb requires a command on a connection with a pending local transaction to
                ' carry that transaction, and every statement below reuses this one command.
                cmd.Transaction = tran

                ' Only CommandText changes below, so these two date parameters stay attached for
                ' all four statements.
                cmd.Parameters.Add("@dt_Start", OleDbType.Date, 10).Value = dt_Start
                cmd.Parameters.Add("@dt_End", OleDbType.Date, 10).Value = dt_End

                ' Maps day_status to a fractional day count: Full Day 1.0, Half Day 0.5, Qtr Day
                ' 0.25, anything else 0. DISTINCT collapses identical rows that the join would
                ' repeat if the caller's table lists an emp_id twice.
                cmd.CommandText = "select distinct Att_month,a.emp_id,tot_min,break_minute,ot_minute,work_id,day_status,Switch(day_status= 'Full Day',1.0,day_status= 'Half Day', 0.5,day_status= 'Qtr Day',0.25,true, 0) as cnt_day into " & TempEmp_CountDays & "  from  finalday_attendance a inner join " & TmpEmp_tableNm & " b on  (a.emp_id=b.emp_id and (att_month between Cdate(@dt_Start)and Cdate(@dt_End))) order by Att_month "
                cmd.ExecuteNonQuery()

                ' Sums cnt_day per employee into separate buckets by work_id and day_status. A
                ' Half Day row with work_id 1004 or 1005 adds 0.5 to both tot_present and
                ' tot_absent, while a Full Day row adds 1 only to the bucket its work_id names. A
                ' Half Day row with another work_id adds 0.5 to tot_present when tot_min>0, or to
                ' tot_absent when tot_min=0, and also 0.5 to tot_Leave if its work_id lies outside
                ' 1001 to 1007.
                cmd.CommandText = "select distinct emp_id,iif(isnull((select distinct sum(cnt_day) as Present from  " & TempEmp_CountDays & " where (work_id=1005 or day_status='Half Day' or day_status='Qtr Day') and  work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Present from   " & TempEmp_CountDays & " where (work_id=1005 or day_status='Half Day' or day_status='Qtr Day') and  work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)) + iif(isnull((select distinct sum(cnt_day) as  Present from " & TempEmp_CountDays & " where tot_min>0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005)  and emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Present from " & TempEmp_CountDays & " where tot_min>0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005)  and emp_id=TempCountDays.emp_id group by emp_id)) as tot_present,iif(isnull((select distinct sum(cnt_day) as Absent from  " & TempEmp_CountDays & " where  (work_id=1004 or day_status='Half Day' or day_status='Qtr Day') and  work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Absent from   " & TempEmp_CountDays & " where  (work_id=1004 or day_status='Half Day' or day_status='Qtr Day') and  work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)) + iif(isnull((select distinct sum(cnt_day) as  Absent from  " & TempEmp_CountDays & " where tot_min=0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005) and  emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Absent from  " & TempEmp_CountDays & " where tot_min=0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005)  and emp_id=TempCountDays.emp_id group by emp_id)) as tot_absent,iif(isnull((select distinct sum(cnt_day) as Present from  " & TempEmp_CountDays & " where work_id not in(1001,1002,1003,1004,1005,1006,1007) and  emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Present from  " & TempEmp_CountDays & " where work_id not in(1001,1002,1003,1004,1005,1006,1007) and  emp_id=TempCountDays.emp_id group by emp_id)) as tot_Leave,iif(isnull((select distinct sum(cnt_day) as Present from  " & TempEmp_CountDays & " where work_id=1003 and emp_id=TempCountDays.emp_id group by emp_id)),0,(select  distinct sum(cnt_day) as Present from  " & TempEmp_CountDays & " where work_id=1003 and emp_id=TempCountDays.emp_id group by emp_id)) as  tot_holiday,iif(isnull((select distinct sum(cnt_day) as Present from  " & TempEmp_CountDays & " where work_id in(1001,1002) and emp_id=TempCountDays.emp_id group by  emp_id)),0,(select distinct sum(cnt_day) as Present from  " & TempEmp_CountDays & " where work_id in(1001,1002) and emp_id=TempCountDays.emp_id group by  emp_id)) as tot_WeeklyOff,iif(isnull((select distinct sum(cnt_day) as Present from  " & TempEmp_CountDays & " where work_id=1006 and emp_id=TempCountDays.emp_id group by emp_id)),0,(select  distinct sum(cnt_day) as Present from   " & TempEmp_CountDays & " where work_id=1006 and emp_id=TempCountDays.emp_id group by emp_id)) as  Total_OD,iif(isnull((select distinct sum(ot_minute) as ot_minute from  " & TempEmp_CountDays & " where  emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum (ot_minute) as ot_minute from  " & TempEmp_CountDays & " where  emp_id=TempCountDays.emp_id group by emp_id)) as tot_OT,iif(isnull((select distinct sum(tot_min) as tot_minute from " & TempEmp_CountDays & " where  emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum (tot_min) as tot_minute from  " & TempEmp_CountDays & " where  emp_id=TempCountDays.emp_id group by emp_id)) as tot_Minute into " & TempEmp_days & " from " & TempEmp_CountDays & " as TempCountDays group by TempCountDays.emp_id"


                ' Each correlated sum is wrapped in iif(isnull(...),0,...) because a sum over no
                ' matching rows is Null. An employee with no work_id 1006 days therefore gets
                ' Total_OD 0, which keeps the additions in the next step from turning Null.
                cmd.ExecuteNonQuery()

                ' Attendance days add present, leave, holiday, weekly off and OD, but only when
                ' present or OD is above zero. For example, 20+2+1+4+0 gives 27, while an employee
                ' with 0 present, 0 OD and 4 weekly offs gets 0.
                cmd.CommandText = "select distinct emp_id,tot_present,tot_absent,tot_leave,tot_holiday,iif(tot_present> 0 or total_od>0,(tot_present+ tot_leave+ tot_holiday+tot_weeklyoff+total_OD),0) as  tot_att_days,tot_weeklyoff,tot_ot,tot_minute,total_OD  into " & TmpEmp_Working_Tra & " from " & TempEmp_days
                cmd.ExecuteNonQuery()

                ' Each day cell packs eight values joined by chr(13) in the order shift, in, out,
                ' late, early dep, OT, work hours, status. Field_Name holds the labels in the same
                ' order, so the two must change together. Minutes become h:mm through \60 and Mod
                ' 60, so 135 gives "2:15". Od_per and totalDay_per divide by the days of the
                ' range, so 27 days of 31 read as about 87.1. The status Switch takes the first
                ' true branch, so 'MIS' wins over every later case. The left join keeps days for
                ' employees without a summary row, and their totals show as 0.
                cmd.CommandText = "select distinct a.emp_id as employee_id,c.Employee_Code,cdate(a.att_month) as month_date,Left(Format(a.att_month,'ddd'),2) as alw_name,((Mid(iif(isnull(d.disp_name),'',d.disp_name),1,4))+chr(13)+iif ((Format(iif(isnull(a.in_time),'01/01/1900 00:00',a.in_time),'Short Time')='00:00') ,'', Format(iif(isnull(a.in_time),'01/01/1900',a.in_time),'Short Time'))+chr(13)+iif(a.in_time=a.out_time,'',(Cstr(Format(iif(isnull(a.out_time),'01/01/1900 00:00',a.out_time ),'Short Time'))))+chr(13)+iif(shift_late_minute< 0,'0',cstr(iif(isnull(shift_late_minute),0,shift_late_minute)))+chr(13)+iif (early_dep_minute<0,'0', cstr(iif(isnull(early_dep_minute),0,early_dep_minute)))+chr(13)+cstr( (iif(isnull(a.ot_minute),0,a.ot_minute)\60 & ':'  & Format(iif(isnull(a.ot_minute),0,a.ot_minute) Mod 60,'00')))+chr(13)+ (iif(isnull(a.tot_min),0,a.tot_min)\60 & ':'  & Format(iif(isnull(a.tot_min),0,a.tot_min) Mod 60,'00'))+chr(13)+Switch((a.in_time=a.out_time and b.disp_name='P') ,'MIS',(a.work_id in (1001,1002,1003) and tot_min>0) ,  'P/'+iif(isnull(b.disp_name),'',b.disp_name), (a.work_id in (1004,1005) and a.day_status<>'Full Day') ,'P/A' , (a.work_id  not in  (1001,1002,1003,1004,1005) and a.day_status<>'Full Day' and tot_min>0) , 'P/'+iif(isnull (b.disp_name),'',b.disp_name) , (a.work_id not in (1001,1002,1003,1004,1005) and  a.day_status<>'Full Day' and tot_min=0)  , 'A/'+iif(isnull(b.disp_name),'',b.disp_name) ,True, iif(isnull(b.disp_name),'',b.disp_name)))as day_status, Trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))) as  [Employee Name],Trim(f.name) as  Branch ,Trim(h.name) as Designation,Trim(g.name) as Department,c.machine_no as [Machine No],Trim(i.company_nm) as [Company Name],d.disp_name as shift,iif(isnull(e.tot_present),0,e.tot_present) as tot_present,iif(isnull(e.tot_absent),0,e.tot_absent) as tot_absent,iif(isnull(e.tot_leave),0,e.tot_leave) as tot_leave,iif(isnull(e.tot_holiday),0,e.tot_holiday) as tot_holiday,iif(isnull(e.tot_weeklyoff),0,e.tot_weeklyoff) as tot_weeklyoff,(iif(isnull(e.tot_ot),0,e.tot_ot)\60 & ':'  & Format(iif(isnull(e.tot_ot),0,e.tot_ot) Mod 60,'00')) as tot_ot,iif(isnull(e.total_od),0,e.total_od) as  total_od,((iif(isnull(e.total_od),0,e.total_od)*100)/(datediff('d',Cdate(@dt_Start),Cdate(@dt_End))+1)) as Od_per,iif(isnull(e.tot_att_days),0,e.tot_att_days) as  tot_att_days,((iif(isnull(e.tot_att_days),0,e.tot_att_days)*100)/(datediff('d',Cdate(@dt_Start),Cdate(@dt_End))+1)) as totalDay_per,(iif(isnull(e.tot_minute),0,e.tot_minute)\60 & ':'  & Format(iif(isnull(e.tot_minute),0,e.tot_minute) Mod 60,'00'))as tot_hour ,('Shift'+chr(13)+'In Time'+chr(13)+'Out Time'+chr(13)+'Late Mins'+chr(13)+'Early Dep'+chr(13)+'OT Hrs'+chr(13)+'Work  Hrs'+chr(13)+'Status') as Field_Name   , iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(c.employee_code))   as Row_num      from ((((((((finalday_attendance a  " & _
                                     "inner join " & TmpEmp_tableNm & " as  emp on  a.emp_id=emp.emp_id)  inner join emp_common_master b on  (a.work_id=b.id and (b.tag_type='LEAVETYPE' or b.tag_type='DAYSTATUS'))) inner join employees c on a.emp_id=c.employee_id)   inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on( c.department_id=g.id and  g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner  join company_detail i on c.comp_id=i.id) inner join shift_master d on a.shift_id=d.id)Left Join " & TmpEmp_Working_Tra & " as e  on a.emp_id=e.emp_id where (att_month between Cdate(@dt_Start)and Cdate(@dt_End))  order by iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(c.employee_code))"

                ' Hands the finished command, with its connection, transaction and parameters, to
                ' InitializeDataAdapter. AccessDataAdapter is not declared here, so it is
                ' module-level state that this call sets up for the fill on the next line. The
                ' inner joins drop any day whose work_id, shift, branch, department, designation
                ' or company has no match. Row_num left-pads numeric employee codes with zeros to
                ' 49 characters, so code 7 sorts before 12 as text, while non-numeric codes sort
                ' as trimmed.
                InitializeDataAdapter(cmd, "ACCESS")

                ' The report's rows are found under the table name "Salary_Report".
                AccessDataAdapter.Fill(DS, "Salary_Report")

                ' Returning here still runs Finally, so the rollback and table drop happen before
                ' the caller receives the filled DataSet.
                Return DS

            Catch ex As Exception

                ' After the message the method falls through to the final Return, so on failure
                ' the caller gets a DataSet that may lack "Salary_Report".
                MsgBox(ex.Message)

            Finally
                ' tran stays Nothing when cnn.Open throws, and this check skips the rollback in
                ' that case.
                If tran IsNot Nothing Then
                    tran.Rollback()
                End If
                ' The caller's employee table is dropped on success and failure alike, so each
                ' call needs a freshly created table.
                Drop_Table(strConstring, TmpEmp_tableNm)
            End Try
        End Using

        ' Reached only after the Catch block has run.
        Return DS
    End Function

#End Region

#Region "Timing Summery Rpt"

    ''' <summary>
    ''' Returns one summary row per employee for the report chosen by Tag (compared
    ''' case-insensitively), with totals shown as h:mm text built with \60 and Mod 60. This method
    ''' opens no transaction.
    ''' </summary>
    Public Function MySP_PerformanceReg_TimingSummery(ByVal connectionString As String, ByVal Emp_TableNm As String, ByVal dt_Start As Date, ByVal dt_End As Date, ByVal Tag As String, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim cmd As OleDbCommand
        Dim DS As DataSet


        Dim TmpEmp_tableNm As String

        DS = New DataSet
        TmpEmp_tableNm = Emp_TableNm

        Using cnn As New OleDbConnection(connectionString)


            cmd = New OleDbCommand
            Try
                cnn.Open()

                cmd.Connection = cnn
                ' The date parameters are attached before CommandText is chosen, so whichever
                ' query the Select Case picks can use them.
                cmd.Parameters.Add("@dt_Start", OleDbType.Date, 10).Value = dt_Start
                cmd.Parameters.Add("@dt_End", OleDbType.Date, 10).Value = dt_End


                ' A Tag that matches no case leaves CommandText unset, and neither Fill branch
                ' below runs, so the DataSet comes back with no tables.
                Select Case Tag.ToUpper
                    Case "EARLY_ARR_SUMM"
                        ' Keeps only days with negative shift_late_minute and negates the sum
                        ' before formatting. Days of -15 and -30 sum to -45, which shows as "0:45"
                        ' with No_Days 2. sno and alw_name are the same constants on every row.
                        cmd.CommandText = "select a.emp_id as employee_id,35 as sno,'Total' as alw_name,(-sum(shift_late_minute)\60 &':'& Format(-(sum(shift_late_minute)) Mod 60,'00')) as day_status,count(shift_late_minute)as No_Days,c.card_no,trim(c.Employee_Code) as Employee_Code, trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))) as  [Employee Name],f.name as  [Branch], g.name as  [Department], h.name  as [Designation],trim(c.machine_no) as [Machine No],i.company_nm as [Company Name],iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(c.employee_code)) as row_num from (((((finalday_attendance a  inner join " & TmpEmp_tableNm & " as emp  on  a.emp_id=emp.emp_id) inner join employees c on a.emp_id=c.employee_id)  inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id  where (a.att_month between Cdate(@dt_Start)and Cdate(@dt_End)) and shift_late_minute<0 group by a.emp_id,Employee_Code,trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))),f.name, g.name,h.name,trim(c.machine_no),i.company_nm ,c.card_no,iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(c.employee_code)) order by iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(c.employee_code))"


                    Case "EARLY_DEP_SUMM"
                        ' Keeps only days with positive early_dep_minute. Days of 20 and 25 give
                        ' "0:45" with No_Days 2.
                        cmd.CommandText = "select a.emp_id as employee_id,35 as sno,'Total' as alw_name,(sum(early_dep_minute)\60 &':'& Format(sum(early_dep_minute) Mod 60,'00')) as day_status,count(early_dep_minute) as No_Days,c.card_no ,trim(c.Employee_Code) as Employee_Code, trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))) as [Employee Name],f.name as  [Branch], g.name as [Department], h.name as  [Designation],trim(c.machine_no) as [Machine No],i.company_nm as [Company Name],iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(c.employee_code))   as Row_num from (((((finalday_attendance a  inner join " & TmpEmp_tableNm & " as emp  on  a.emp_id=emp.emp_id) inner join employees c on a.emp_id=c.employee_id)  inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id  where (a.att_month between Cdate(@dt_Start)and Cdate(@dt_End)) and early_dep_minute > 0 group by a.emp_id,Employee_Code,trim(c.Employee_Code), trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))),f.name, g.name,h.name,trim(c.machine_no),i.company_nm ,c.card_no,iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(c.employee_code)) order by iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(c.employee_code))"


                    Case "OVERTIME_SUMM"
                        ' Keeps only days with positive ot_minute. Days of 90 and 45 sum to 135,
                        ' which shows as "2:15" with No_Days 2.
                        cmd.CommandText = "select a.emp_id as employee_id,35 as sno,'Total' as alw_name,(sum(a.ot_minute)\60 & ':'  & Format(sum(a.ot_minute) Mod 60,'00')) as day_status,count(a.ot_minute) as No_Days,c.card_no ,trim(c.Employee_Code) as Employee_Code, trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))) as  [Employee Name],f.name as  [Branch], g.name as  [Department], h.name as  [Designation],trim(c.machine_no) as [Machine No],i.company_nm as [Company Name],iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(c.employee_code)) as row_num from (((((finalday_attendance a  inner join " & TmpEmp_tableNm & " as emp  on  a.emp_id=emp.emp_id) inner join employees c on a.emp_id=c.employee_id)  inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id  where (a.att_month between Cdate(@dt_Start)and Cdate(@dt_End))  and ot_minute>0 group by a.emp_id,Employee_Code,trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))),f.name, g.name,h.name,trim(c.machine_no),i.company_nm,c.card_no,iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(c.employee_code)) order by iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(c.employee_code))"

                    Case "LATE_OVERSTAY"
                        ' The inner query keeps days that are late (shift_late_minute>0) or have
                        ' negative early_dep_minute. It zeroes the other side's value and flags
                        ' each with 1 or 0 for counting. A day with late 10 and early_dep -30
                        ' counts in both columns. OverStay negates the negative sum: -30 and -50
                        ' give -80, -80\60 is -1 and is negated to 1, and 80 Mod 60 is 20, so the
                        ' result is "1:20".
                        cmd.CommandText = "select employee_id,((sum(shift_late_minute)\60) & ':'  & Format(sum(shift_late_minute) Mod 60,'00')) as day_status,iif(isnull(sum(late_arrno)),0,sum(late_arrno))  as No_Days, (-(sum(early_dep_minute)\60) & ':'  & Format(-(sum(early_dep_minute)) Mod 60,'00')) as OverStay,iif(isnull(sum(late_depno)),0,sum(late_depno))  as LateDep_Days,  card_no , Employee_Code, [Employee Name],[Branch], [Department], [Designation],[Machine No],[Company Name],iif(isnumeric(trim(employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(employee_code)) as row_num from (select Att_month,a.emp_id as employee_id,iif(shift_late_minute<0,0,shift_late_minute) as shift_late_minute,iif(shift_late_minute<=0,0,1) as late_arrno,iif( early_dep_minute>0, 0, early_dep_minute)  as early_dep_minute,iif(early_dep_minute>=0,0,1) as late_depno,c.card_no, c.Employee_Code, trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))) as [Employee Name],f.name as [Branch], g.name as  [Department], h.name as [Designation],trim(c.machine_no) as [Machine No],i.company_nm as [Company Name],iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(c.employee_code)) as row_num   from (((((finalday_attendance a inner join " & TmpEmp_tableNm & " as emp  on  a.emp_id=emp.emp_id) inner join employees c on a.emp_id=c.employee_id ) inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id  where (a.att_month between Cdate(@dt_Start)and Cdate(@dt_End))  and (shift_late_minute>0 or early_dep_minute < 0)) as latehours group by employee_id,card_no,Employee_Code,[Employee Name],[Branch], [Department], [Designation],[Machine No],[Company Name],iif(isnumeric(trim(employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(employee_code)) order by iif(isnumeric(trim(employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(employee_code))"

                    Case "TOTAL_LOSS"
                        ' Splits early_dep_minute into overstay (negative, made positive) and
                        ' early leaving (positive, Early_Hour). ExcessHour is tot_min minus the
                        ' minutes of the employee's own shift, floored at 0, and it is summed only
                        ' over days that pass the late or early-departure filter. total_loss is
                        ' late plus Early_Hour, or "0:00" when ExcessHour is larger. For example,
                        ' late 40 and early 20 with excess 30 give "1:00", while excess 70 gives
                        ' "0:00".
                        cmd.CommandText = "select employee_id, cstr(int(sum(TL.shift_late_minute)\60))+':'+ Format((sum(TL.shift_late_minute) Mod 60),'00') as day_status,sum(late_arrno) as No_Days, cstr(Int(sum(TL.early_dep_minute)\60))+':'+ Format(sum(TL.early_dep_minute) Mod 60,'00') as OverStay,sum(TL.late_depno) as LateDep_Days, cstr(Int(sum(TL.Early_Hour)\60))+':'+ Format(sum(TL.Early_Hour) Mod 60,'00') as Early_hour,sum(TL.Early_depNo) as EarlyDep_Days,cstr(Int(sum(TL.ExcessHour)\60))+':'+ Format(sum(TL.ExcessHour) Mod 60,'00') as ExcessHour,iif((sum(TL.ExcessHour)>(sum(TL.shift_late_minute)+ sum(TL.Early_Hour))),'0:00',cstr(int((sum(TL.shift_late_minute)+sum(TL.Early_Hour))\60))+':'+ Format((sum(TL.shift_late_minute)+sum(TL.Early_Hour)) Mod 60,'00')) as total_loss,card_no, Employee_Code, [Employee Name],[Branch], [Department], [Designation],[Machine No],[Company Name],iif(isnumeric(trim(Employee_Code))=True, right(String(49,'0') + Employee_Code,49),trim(Employee_Code)) as row_num from (select Att_month,a.emp_id as employee_id,iif (shift_late_minute<0,0,shift_late_minute) as shift_late_minute,iif (shift_late_minute<=0,0,1) as late_arrno,iif (early_dep_minute<0,-(early_dep_minute),0) as early_dep_minute,iif(early_dep_minute<0,1,0) as late_depno,iif(early_dep_minute>0,early_dep_minute,0) as Early_Hour,iif (early_dep_minute>0,1,0) as Early_depNo,iif((iif(isnull(Tot_Min),0,Tot_Min)-(iif(isnull(j.shift_minute),0,j.shift_minute)))>0, (iif(isnull(Tot_Min),0,Tot_Min)-iif(isnull(j.shift_minute),0,j.shift_minute)),0) as ExcessHour,c.card_no,c.Employee_Code, trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))) as [Employee Name],f.name as [Branch], g.name as [Department], h.name as [Designation],trim(c.machine_no) as [Machine No],i.company_nm as [Company Name],iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(c.employee_code)) as row_num from ((((((finalday_attendance a inner join " & TmpEmp_tableNm & " as emp  on  a.emp_id=emp.emp_id) inner join employees c on a.emp_id=c.employee_id)  inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id) inner join shift_master j on j.id =c.shift_id   where (a.att_month between Cdate(@dt_Start)and Cdate(@dt_End))   and (shift_late_minute>0 or early_dep_minute < 0 or early_dep_minute >0)) as TL group by employee_id,card_no,Employee_Code,[Employee Name],[Branch], [Department], [Designation],[Machine No],[Company Name] ,iif(isnumeric(trim(Employee_Code))=True, right(String(49,'0') + Employee_Code,49),trim(Employee_Code)) order by iif(isnumeric(trim(Employee_Code))=True, right(String(49,'0') + Employee_Code,49),trim(Employee_Code))"

                End Select

                ' InitializeDataAdapter is called whichever Tag arrived, including one that
                ' matched no case.
                InitializeDataAdapter(cmd, "ACCESS")

                ' The three single-measure summaries share the "Dt_Summery" table name. The two
                ' multi-column reports use "Dt_Late_Overstay".
                If Tag.ToUpper = "EARLY_DEP_SUMM" Or Tag.ToUpper = "OVERTIME_SUMM" Or Tag.ToUpper = "EARLY_ARR_SUMM" Then
                    AccessDataAdapter.Fill(DS, "Dt_Summery")
                ElseIf Tag.ToUpper = "LATE_OVERSTAY" Or Tag.ToUpper = "TOTAL_LOSS" Then
                    AccessDataAdapter.Fill(DS, "Dt_Late_Overstay")

                End If
                Return DS
            Catch ex As Exception
                ' The error is shown and the method falls through to the final Return with
                ' whatever DS holds.
                MsgBox(ex.Message)

            Finally
                ' As in the first function, the caller's employee table is dropped whether or not
                ' the query succeeded.
                Drop_Table(strConstring, TmpEmp_tableNm)
            End Try
        End Using

        ' Reached only after the Catch block has run.
        Return DS
    End Function

#End Region

End Module
