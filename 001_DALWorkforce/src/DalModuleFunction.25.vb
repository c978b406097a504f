' Builds a monthly muster-roll report from an Access database by chaining SELECT INTO queries
' through scratch tables inside one OleDb transaction. Attendance rows for the employees listed in
' a caller-supplied table are scored per day, totalled per employee and turned into label/value
' rows. The per-day and total rows are then merged into one result table, which is read into a
' DataSet. The transaction is never committed. It is rolled back in Finally, and the caller's
' employee table is dropped there whether or not the queries succeed.
Imports System.Data.OleDb
Imports Oracle.DataAccess.Client
Partial Module DalModuleFunction
#Region "Report Module"


    ''' <summary>
    ''' Emp_TableNm must name an existing table with an emp_id column, because every query joins on
    ''' it. dt_Start and dt_End bound att_month inclusively. dt_Start also becomes the month_date of
    ''' every summary row. The returned DataSet holds one table, "Salary_Report", or nothing if any
    ''' step throws.
    ''' </summary>
    Public Function MySP_MusterRoll(ByVal connectionString As String, ByVal Emp_TableNm As String, ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim ds As New DataSet
        Dim Att_Day As String
        Dim Emp_Id As String
        Dim Emp_work As String
        Dim leave_dtl As String
        Dim emp_work_dates As String
        Dim Tbl_Rslt As String
        ' Stays Nothing if Open or BeginTransaction fails, which is what lets Finally skip the
        ' rollback.
        Dim ADOtrans As OleDbTransaction
        ' The employee table name is used directly as a join target in every query, so only
        ' employees present in that table appear in the report.
        Emp_Id = Emp_TableNm
        ' Each scratch table name is the result of a separate Create_RandomTableName call plus a
        ' fixed suffix. The names are fixed here, so later commands can refer to tables created by
        ' earlier ones.
        Att_Day = "" & Create_RandomTableName() & "_CountDays"
        Emp_work = "" & Create_RandomTableName() & "_Emp_days"
        emp_work_dates = "" & Create_RandomTableName() & "_Emp_Working_Tra"
        leave_dtl = "" & Create_RandomTableName() & "_TempLeaveDtl"
        Tbl_Rslt = "" & Create_RandomTableName() & "_Result"


        ' One OleDbCommand is reused for every step, so the two date parameters added below stay
        ' attached while only CommandText changes.
        Using dbcon As New OleDbConnection(connectionString)
            Dim cmd As OleDbCommand = New OleDbCommand

            Try
                dbcon.Open()
                ' Every step runs on this transaction, including the final Fill, so each query can
                ' read the scratch tables created earlier in it.
                ADOtrans = dbcon.BeginTransaction
                cmd.Connection = dbcon
                cmd.Transaction = ADOtrans
                ' The parameters are added once and shared by all later command texts that
                ' reference @dt_Start or @dt_End.
                cmd.Parameters.Add("@dt_Start", OleDbType.Date, 10).Value = dt_Start
                cmd.Parameters.Add("@dt_End", OleDbType.Date, 10).Value = dt_End
                ' Scores each attendance row in the range as a day fraction: Full Day 1.0, Half
                ' Day 0.5, Qtr Day 0.25, and 0 for any other status. For example, a Full, a Half
                ' and a Qtr day sum to 1.75 in later steps.
                cmd.CommandText = "select distinct Att_month," & _
                                    "a.emp_id," & _
                                    "tot_min," & _
                                    "break_minute," & _
                                    "ot_minute," & _
                                    "work_id," & _
                                    "day_status," & _
                                    "Switch(day_status= 'Full Day',1.0," & _
                                    "day_status= 'Half Day', 0.5," & _
                                    "day_status= 'Qtr Day',0.25," & _
                                    "true, 0) as cnt_day " & _
                                    "into " & Att_Day & _
                                    "  from  finalday_attendance a inner join " & Emp_Id & _
                                    " b on " & _
                                    " (a.emp_id=b.emp_id and (att_month between Cdate(@dt_Start)and Cdate(@dt_End))) order by Att_month "

                cmd.ExecuteNonQuery()
                ' Collapses the scored rows to one row per emp_id, using correlated subqueries
                ' against the TempCountDays alias. Each iif(isnull(...),0,...) repeats a subquery
                ' so that an employee with no matching rows gets 0 instead of Null. tot_present
                ' adds fractions for codes 1004/1005 where the row is code 1005 or a part day,
                ' plus part days with minutes under codes outside 1001–1005. tot_absent adds the
                ' same 1004/1005 part-day set (or code 1004), plus part days with zero minutes.
                ' tot_OT and tot_Minute sum raw minutes.
                cmd.CommandText = "select distinct emp_id," & _
                                    "iif(isnull((select distinct sum(cnt_day) as Present from  " & Att_Day & " where (work_id=1005 or day_status='Half Day' or day_status='Qtr Day') and  work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Present from   " & Att_Day & _
                                    "" & " where (work_id=1005 or day_status='Half Day' or day_status='Qtr Day') and  work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)) + " & _
                                    "iif(isnull((select distinct sum(cnt_day) as  Present from " & Att_Day & _
                                    " where tot_min>0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005)  and emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Present from " & Att_Day & _
                                    " where tot_min>0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005)  and emp_id=TempCountDays.emp_id group by emp_id)) as tot_present," & _
                                    "iif(isnull((select distinct sum(cnt_day) as Absent from  " & Att_Day & " where  (work_id=1004 or day_status='Half Day' or day_status='Qtr Day') and  work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Absent from   " & Att_Day & _
                                    " where  (work_id=1004 or day_status='Half Day' or day_status='Qtr Day') and  work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)) + " & _
                                    "iif(isnull((select distinct sum(cnt_day) as  Absent from  " & Att_Day & _
                                    " where tot_min=0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005) and  emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Absent from  " & Att_Day & _
                                    " where tot_min=0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005)  and emp_id=TempCountDays.emp_id group by emp_id)) as tot_absent," & _
                                    "iif(isnull((select distinct sum(cnt_day) as Present from  " & Att_Day & _
                                    " where work_id not in(1001,1002,1003,1004,1005,1006,1007) and  emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Present from  " & Att_Day & _
                                    " where work_id not in(1001,1002,1003,1004,1005,1006,1007) and  emp_id=TempCountDays.emp_id group by emp_id)) as tot_Leave," & _
                                    "iif(isnull((select distinct sum(cnt_day) as Present from  " & Att_Day & _
                                    " where work_id=1003 and emp_id=TempCountDays.emp_id group by emp_id)),0,(select  distinct sum(cnt_day) as Present from  " & Att_Day & _
                                    " where work_id=1003 and emp_id=TempCountDays.emp_id group by emp_id)) as  tot_holiday," & _
                                    "iif(isnull((select distinct sum(cnt_day) as Present from  " & Att_Day & _
                                    " where work_id in(1001,1002) and emp_id=TempCountDays.emp_id group by  emp_id)),0,(select distinct sum(cnt_day) as Present from  " & Att_Day & _
                                    " where work_id in(1001,1002) and emp_id=TempCountDays.emp_id group by  emp_id)) as tot_WeeklyOff," & _
                                    "iif(isnull((select distinct sum(cnt_day) as Present from  " & Att_Day & _
                                    " where work_id=1006 and emp_id=TempCountDays.emp_id group by emp_id)),0,(select  distinct sum(cnt_day) as Present from   " & Att_Day & _
                                    " where work_id=1006 and emp_id=TempCountDays.emp_id group by emp_id)) as  Total_OD," & _
                                    "iif(isnull((select distinct sum(ot_minute) as ot_minute from  " & Att_Day & _
                                    " where  emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum (ot_minute) as ot_minute from  " & Att_Day & _
                                    " where  emp_id=TempCountDays.emp_id group by emp_id)) as tot_OT," & _
                                    "iif(isnull((select distinct sum(tot_min) as tot_minute from " & Att_Day & _
                                    " where  emp_id=TempCountDays.emp_id group by emp_id)),0,(select distinct sum (tot_min) as tot_minute from  " & Att_Day & _
                                    " where  emp_id=TempCountDays.emp_id group by emp_id)) as tot_Minute into " & _
                                    "" & Emp_work & " from " & Att_Day & _
                                    " as TempCountDays group by TempCountDays.emp_id"
                cmd.ExecuteNonQuery()
                ' tot_att_days is the sum of present, leave, holiday, weekly off and on-duty days,
                ' but only when tot_present or total_od is above zero. Otherwise it is 0. For
                ' example, 20+2+1+4+1 gives 28, while 0 present and 0 OD with 3 leave days gives
                ' 0.
                cmd.CommandText = "select distinct emp_id,tot_present,tot_absent,tot_leave,tot_holiday,iif(tot_present> 0 or total_od>0,(tot_present+ tot_leave+ tot_holiday+tot_weeklyoff+total_OD),0) as  tot_att_days,tot_weeklyoff,tot_ot,tot_minute,total_OD  into " & emp_work_dates & " from " & Emp_work
                cmd.ExecuteNonQuery()

                ' Unpivots the per-employee totals into seven label/value rows, all dated
                ' dt_Start. Each branch carries a distinct FieldName, so UNION's duplicate removal
                ' never merges two labels for the same employee.
                cmd.CommandText = "select *   InTo " & leave_dtl & "  From (SELECT cdate(@dt_Start) as month_date ,emp_id  as  employee_id,'Worked Days' as FieldName,tot_present as FieldValue FROM " & emp_work_dates & "        Union  SELECT cdate(@dt_Start) as month_date ,emp_id  as  employee_id,'On Duty' as FieldName,total_od as FieldValue FROM " & emp_work_dates & "   Union   SELECT cdate(@dt_Start) as month_date ,emp_id  as  employee_id,'Holidays' as FieldName,tot_holiday as FieldValue FROM " & emp_work_dates & "    union    SELECT cdate(@dt_Start) as month_date ,emp_id  as  employee_id,'Weekly Off' as FieldName,tot_weeklyoff as FieldValue FROM " & emp_work_dates & "    union    SELECT cdate(@dt_Start) as month_date ,emp_id  as  employee_id,'Leave Days' as FieldName,tot_leave as FieldValue FROM " & emp_work_dates & "    union    SELECT cdate(@dt_Start) as month_date ,emp_id  as  employee_id,'Absent Days' as FieldName,tot_absent as FieldValue FROM " & emp_work_dates & "    Union    SELECT cdate(@dt_Start) as month_date ,emp_id  as  employee_id,'Total Days' as FieldName,tot_att_days as FieldValue FROM " & emp_work_dates & ")  as TempLeaveDtl"
                cmd.ExecuteNonQuery()

                ' Daily rows take sno from a running count of that employee's attendance rows up
                ' to and including the date. Field_Name is the two-digit day and day_status a
                ' display code. The Switch takes the first match, so 'MIS' wins when in_time
                ' equals out_time with disp_name 'P', ahead of the 'P/', 'P/A' and 'A/' cases.
                ' Summary rows are given sno 32–38 (50 if unmatched), so ordering by employee,
                ' date and sno places them after that date's daily row.
                cmd.CommandText = "select m.* into " & Tbl_Rslt & " from (select distinct (select count(*) from finalday_attendance where emp_id = a.emp_id and att_month<= a.att_month and att_month between Cdate(@dt_Start) and Cdate(@dt_End))  AS sno, a.emp_id as employee_id,Format(a.att_month,'dd') as Field_Name, cdate(a.att_month) as month_date,Trim(Switch ((a.in_time=a.out_time and b.disp_name='P') ,'MIS',(a.work_id in (1001,1002,1003) and tot_min>0), 'P/'+iif(isnull(b.disp_name),'',b.disp_name),(a.work_id in (1004,1005) and a.day_status<>'Full Day'),'P/A',(a.work_id not in (1001,1002,1003,1004,1005) and a.day_status<>'Full Day' and a.tot_min>0) ,'P/'+iif(isnull(b.disp_name),'',b.disp_name),(a.work_id not in (1001,1002,1003,1004,1005) and a.day_status<>'Full Day' and a.tot_min=0) , 'A/'+iif(isnull(b.disp_name),'',b.disp_name) ,True, iif(isnull(b.disp_name),'',b.disp_name)))  as day_status,c.Employee_Code, Trim(c.employee_fname) + ' ' + iif(isnull(Trim(c.employee_lname)),'',Trim(c.employee_lname))as  [Employee Name],Trim(f.name) as  [Branch], Trim(g.name) as  [Department], Trim(h.name) as [Designation],c.machine_no as [Machine No],i.company_nm as [Company Name]   from ((((((finalday_attendance a  inner join " & _
                                    Emp_Id & " as  emp on  a.emp_id=emp.emp_id)  inner join emp_common_master b on (a.work_id=b.id and (b.tag_type='LEAVETYPE' or b.tag_type='DAYSTATUS')))  inner  join employees c on a.emp_id=c.employee_id)  inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id   where (a.att_month between Cdate(@dt_Start) and Cdate(@dt_End))     union   select Switch( (a.FieldName= 'Worked Days'),32,(a.FieldName= 'On Duty'), 33, (a.FieldName= 'Holidays'),34, (a.FieldName= 'Weekly Off'),35,(a.FieldName= 'Leave Days') , 36,(a.FieldName= 'Absent Days'),37,(a.FieldName= 'Total Days'),38,true,50) as sno,a.employee_id,a.FieldName as Field_Name,cdate(a.Month_Date) as Month_Date,a.FieldValue as day_status, c.Employee_Code, Trim(c.employee_fname) + ' ' + iif(isnull(Trim(c.employee_lname)),'',Trim(c.employee_lname)) as [Employee Name],Trim(f.name) as  [Branch], Trim(g.name) as  [Department], Trim(h.name)  as [Designation],c.machine_no as [Machine No],i.company_nm as [Company Name]  from (((((" & leave_dtl & " a inner join " & Emp_Id & " as emp on  a.employee_id=emp.emp_id) inner join employees c on a.employee_id=c.employee_id ) inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id  where (a.Month_Date between Cdate(@dt_Start) and Cdate(@dt_End)) )m order by m.employee_id,m.month_date,m.sno"

                cmd.ExecuteNonQuery()

                ' Numeric employee codes are left-padded with zeros to 49 characters, so text
                ' ordering follows numeric order. For example, '7' sorts before '12'. Non-numeric
                ' codes are only trimmed, and Row_num exposes the sort key to the report.
                cmd.CommandText = "select  *,iif(isnumeric(trim(employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(employee_code))   as Row_num from  " & Tbl_Rslt & " order by iif(isnumeric(trim(employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(employee_code))"

                ' Fill goes through the module-level AccessDataAdapter that InitializeDataAdapter
                ' prepares from this command. It therefore runs on the same connection and
                ' transaction as the scratch tables.
                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(ds, "Salary_Report")

            Catch ex As Exception
                ' Errors are only shown to the user and not rethrown, so the caller receives
                ' whatever ds holds at this point, typically no tables.
                MsgBox(ex.Message)
            Finally
                ' Rolling back rather than committing means nothing done by the SELECT INTO steps
                ' is kept once the data has been read into ds.
                If ADOtrans IsNot Nothing Then ADOtrans.Rollback()
                ' Runs on success and failure alike, so the caller's employee table is consumed by
                ' every call. It goes through the module-level strConstring, not the
                ' connectionString argument.
                Call Drop_Table(strConstring, Emp_TableNm)
            End Try
        End Using
        ' The DataSet outlives the disposed connection because Fill has already copied the rows
        ' into it.
        Return ds
    End Function
#End Region

End Module
