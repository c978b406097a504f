' Builds two attendance reports from an Access database over OLE DB and returns each one as a
' DataSet. Each function opens one connection and one transaction and binds the start and end
' dates as command parameters. It then runs a chain of SELECT INTO statements, and each
' statement's work table (named with Create_RandomTableName plus a suffix) feeds the next one.
' MySP_MusterForm_25 turns daily attendance into per-day status cells, summary rows and leave rows
' for a muster grid. sp_OD_Leave_Detail expands OD leave entries into single days and totals the
' days that fall inside the range. Both functions read the caller's employee-id table and hand its
' name to Drop_Table on every path, so each call consumes that table.
Imports Oracle.DataAccess.Client
Imports System.Data
Imports System.Data.OleDb

Partial Module DalModuleFunction

#Region "Reports"

    ''' <summary>
    ''' Returns one table, Salary_Report, with several kinds of rows for each employee. There are
    ''' per-day rows, four summary rows and one row per leave type. The sno and alw_id columns place
    ''' each kind of row in its own block.
    ''' </summary>
    Public Function MySP_MusterForm_25(ByVal connectionString As String, ByVal Emp_TableNm As String, _
                                       ByVal dt_Start As Date, ByVal dt_End As Date, _
                                       Optional ByVal strDbType As String = "ACCESS") As DataSet

        Dim MusterForDs As New DataSet
        Dim tranx As OleDbTransaction = Nothing
        Dim Emp_Table As String
        Dim TotalDay_Result As String

        Emp_Table = Emp_TableNm
        ' Each work table gets its own generated name plus a suffix, so two calls running at the
        ' same time do not write into the same tables.
        Dim CountDays As String = Create_RandomTableName() + "_CountDays"
        Dim Emp_days As String = Create_RandomTableName() + "_Emp_days"
        Dim Emp_Working_Tra As String = Create_RandomTableName() + "_Emp_Working_Tra"
        Dim Emp_Working_Tra_A As String = Create_RandomTableName() + "_Emp_Working_Tra_A"
        Dim TempLeaveDtl As String = Create_RandomTableName() + "_TempLeaveDtl"
        Dim TempLEavename As String = Create_RandomTableName() + "_TempLEavename"
        Dim TempTotal_Leave As String = Create_RandomTableName() + "_TempTotal_Leave"
        TotalDay_Result = Create_RandomTableName() + "_Result"

        Using Conn As New OleDbConnection(connectionString)

            Dim Gn_Cmd As New OleDbCommand

            Try
                Conn.Open()
                ' Every command below runs inside this one transaction. Gn_Cmd is reused for each
                ' step, and only its CommandText changes.
                tranx = Conn.BeginTransaction
                Gn_Cmd.Connection = Conn
                Gn_Cmd.Transaction = tranx

                ' These two parameters stay on Gn_Cmd for every later statement. Each statement
                ' that uses @dt_Start or @dt_End reads these values.
                Gn_Cmd.Parameters.Add("@dt_Start", OleDb.OleDbType.Date, 10).Value = dt_Start
                Gn_Cmd.Parameters.Add("@dt_End", OleDb.OleDbType.Date, 10).Value = dt_End

                ' Gives each attendance row a day weight in cnt_day: Full Day is 1.0, Half Day is
                ' 0.5, Qtr Day is 0.25 and any other status is 0. Only rows whose emp_id is in the
                ' caller's table and whose att_month lies in the range (both ends included) are
                ' copied.
                Gn_Cmd.CommandText = "select distinct Att_month,a.emp_id,tot_min,break_minute,ot_minute,work_id,day_status,Switch(day_status= 'Full Day',1.0,day_status= 'Half Day', 0.5,day_status= 'Qtr Day',0.25,true, 0) as cnt_day" & _
                                     " into " & CountDays & _
                                     "  from  finalday_attendance a inner join " & Emp_Table & " b on " & _
                                     " (a.emp_id=b.emp_id and (att_month between Cdate(@dt_Start)and Cdate(@dt_End))) order by Att_month "
                Gn_Cmd.ExecuteNonQuery()

                ' Builds one row per employee with totals of cnt_day taken over different work_id
                ' groups. Each total is written twice, once inside isnull and once as the value,
                ' so an employee with no matching rows gets 0 instead of null. For tot_present,
                ' example: a Full Day with work_id 1005 plus a Half Day with work_id 1004 gives 1
                ' + 0.5 = 1.5. tot_absent gets 0.5 from the same Half Day row, so partial days add
                ' to both columns. work_id 1003 is summed as tot_holiday, 1001 and 1002 as
                ' tot_WeeklyOff, and 1006 as Total_OD. tot_Leave takes every work_id outside 1001
                ' to 1007.
                Gn_Cmd.CommandText = "select distinct emp_id,iif(isnull((select distinct sum(cnt_day) as Present from  " & CountDays & " where (work_id=1005 or day_status='Half Day' or day_status='Qtr Day') and  work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)),0," & _
                    "(select distinct sum(cnt_day) as Present from   " & CountDays & " where (work_id=1005 or day_status='Half Day' or day_status='Qtr Day') and  work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)) + iif(isnull((select distinct sum(cnt_day) as  Present from " & CountDays & " where tot_min>0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005)  and emp_id=TempCountDays.emp_id group by emp_id)),0," & _
                    "(select distinct sum(cnt_day) as Present from " & CountDays & " where tot_min>0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005)  and emp_id=TempCountDays.emp_id group by emp_id)) as tot_present," & _
                    "iif(isnull((select distinct sum(cnt_day) as Absent from  " & CountDays & " where  (work_id=1004 or day_status='Half Day' or day_status='Qtr Day') and  work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)),0," & _
                    "(select distinct sum(cnt_day) as Absent from   " & CountDays & " where  (work_id=1004 or day_status='Half Day' or day_status='Qtr Day') and  work_id in (1004,1005) and emp_id=TempCountDays.emp_id group by emp_id)) + iif(isnull((select distinct sum(cnt_day) as  Absent from  " & CountDays & " where tot_min=0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005) and  emp_id=TempCountDays.emp_id group by emp_id)),0," & _
                    "(select distinct sum(cnt_day) as Absent from  " & CountDays & " where tot_min=0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005)  and emp_id=TempCountDays.emp_id group by emp_id)) as tot_absent," & _
                    "iif(isnull((select distinct sum(cnt_day) as Present from  " & CountDays & " where work_id not in(1001,1002,1003,1004,1005,1006,1007) and  emp_id=TempCountDays.emp_id group by emp_id)),0," & _
                    "(select distinct sum(cnt_day) as Present from  " & CountDays & " where work_id not in(1001,1002,1003,1004,1005,1006,1007) and  emp_id=TempCountDays.emp_id group by emp_id)) as tot_Leave," & _
                    "iif(isnull((select distinct sum(cnt_day) as Present from  " & CountDays & " where work_id=1003 and emp_id=TempCountDays.emp_id group by emp_id)),0," & _
                    "(select  distinct sum(cnt_day) as Present from  " & CountDays & " where work_id=1003 and emp_id=TempCountDays.emp_id group by emp_id)) as  tot_holiday," & _
                    "iif(isnull((select distinct sum(cnt_day) as Present from  " & CountDays & " where work_id in(1001,1002) and emp_id=TempCountDays.emp_id group by  emp_id)),0," & _
                    "(select distinct sum(cnt_day) as Present from  " & CountDays & " where work_id in(1001,1002) and emp_id=TempCountDays.emp_id group by  emp_id)) as tot_WeeklyOff," & _
                    "iif(isnull((select distinct sum(cnt_day) as Present from  " & CountDays & " where work_id=1006 and emp_id=TempCountDays.emp_id group by emp_id)),0," & _
                    "(select  distinct sum(cnt_day) as Present from   " & CountDays & " where work_id=1006 and emp_id=TempCountDays.emp_id group by emp_id)) as  Total_OD," & _
                    "iif(isnull((select distinct sum(ot_minute) as ot_minute from  " & CountDays & " where  emp_id=TempCountDays.emp_id group by emp_id)),0," & _
                    "(select distinct sum (ot_minute) as ot_minute from  " & CountDays & " where  emp_id=TempCountDays.emp_id group by emp_id)) as tot_OT," & _
                    "iif(isnull((select distinct sum(tot_min) as tot_minute from " & CountDays & " where  emp_id=TempCountDays.emp_id group by emp_id)),0," & _
                    "(select distinct sum (tot_min) as tot_minute from  " & CountDays & " where  emp_id=TempCountDays.emp_id group by emp_id)) as tot_Minute" & _
                    " into " & Emp_days & " from " & CountDays & " as TempCountDays group by TempCountDays.emp_id"
                Gn_Cmd.ExecuteNonQuery()

                ' tot_att_days adds present, leave, holiday, weekly-off and OD days, but only when
                ' the employee has some present or OD days. Example: 0 present, 0 OD and 8
                ' weekly-off days gives 0, not 8.
                Gn_Cmd.CommandText = "select emp_id,tot_present,tot_absent,tot_leave,tot_holiday,iif(tot_present> 0 or total_od>0,(tot_present+ tot_leave+ tot_holiday+tot_weeklyoff+total_OD),0) as tot_att_days,tot_weeklyoff,tot_ot,tot_minute,total_OD" & _
                                     " Into " & Emp_Working_Tra_A & "  from  " & Emp_days & ""
                Gn_Cmd.ExecuteNonQuery()

                ' working_days is present days plus OD days, and holiday_weeklyoff is holidays
                ' plus weekly offs, with nulls counted as 0. Every row is stamped with the range
                ' start as month_date. The inner join keeps only employees found in the caller's
                ' table.
                Gn_Cmd.CommandText = "select cdate(@dt_Start) as  month_date,a.emp_id as employee_id,tot_absent,iif(isnull(iif(isnull(tot_present),0,tot_present)+" & _
                                     "iif(isnull(total_od),0,total_od)),0,(tot_present+total_od))as working_days,iif(isnull(iif" & _
                                     "(isnull(tot_holiday),0,tot_holiday)+iif(isnull(tot_weeklyoff),0,tot_weeklyoff)),0,tot_holiday+tot_weeklyoff)as " & _
                                     "holiday_weeklyoff,tot_att_days  into " & Emp_Working_Tra & " from " & Emp_Working_Tra_A & " a  inner join " & Emp_Table & "  as emp on  a.emp_id=emp.emp_id"

                Gn_Cmd.ExecuteNonQuery()

                ' Turns each employee's four summary numbers into four rows of FieldName and
                ' FieldValue. The later insert matches these exact FieldName strings, so they must
                ' not be renamed here alone.
                Gn_Cmd.CommandText = "select * " & _
                 "  InTo " & TempLeaveDtl & "  From (" & _
                 "SELECT cdate(@dt_Start) as month_date , employee_id,'Worked Days' as FieldName,working_days as FieldValue FROM " & Emp_Working_Tra & _
                 "       Union " & _
                 "      SELECT cdate(@dt_Start) as month_date , employee_id,'Holidays & Weekly Off' as FieldName, holiday_weeklyoff as FieldValue FROM " & Emp_Working_Tra & _
                 "       Union " & _
                 "      SELECT cdate(@dt_Start) as month_date ,  employee_id,'Absent Days' as FieldName,tot_absent as FieldValue FROM " & Emp_Working_Tra & _
                 "       union " & _
                 "      SELECT cdate(@dt_Start) as month_date ,  employee_id,'Total Days' as FieldName,tot_att_days as FieldValue FROM " & Emp_Working_Tra & _
                 ")  as TempLeaveDtl"
                Gn_Cmd.ExecuteNonQuery()

                ' The first half counts leave days from attendance rows with work_id below 1000
                ' that match a LEAVETYPE entry, weighting Half Day as 0.5, Qtr Day as 0.25 and
                ' anything else as 1. The second half adds a 0 row for every leave type and every
                ' listed employee, so each type shows up even when none was taken. The IN subquery
                ' uses select *, so the employee table must have exactly one column. leave_id is
                ' the type id plus 35, and it later becomes the row's sno.
                Gn_Cmd.CommandText = "select * into " & TempLEavename & " from ( select a.emp_id as employee_id,b.id+35 as leave_id,iif(isnull(b.disp_name),'',b.disp_name) as FieldName,sum(Switch(day_status = 'Half Day',0.5,day_status ='Qtr Day',0.25,True,1)) as FieldValue " & _
                                     " from(finalday_attendance a  inner join " & Emp_Table & " as emp on  a.emp_id=emp.emp_id)  inner join " & _
                                     "emp_common_master b on (clng(a.work_id)=clng(b.id) and b.tag_type='LEAVETYPE') where work_id<1000 and (a.att_month between Cdate(@dt_Start) and Cdate(@dt_End)) group by a.emp_id,b.disp_name,b.id " & _
                                     "        union   " & _
                                     "    select distinct b.employee_id,a.id+35 as leave_id,Trim(iif(isnull(Trim(a.disp_name)),'',a.disp_name)) as FieldName,0 as FieldValue from emp_common_master a, employees b " & _
                                     "where a.tag_type='LEAVETYPE' and b.employee_id in (select * from " & Emp_Table & ") ) as mmm"


                Gn_Cmd.ExecuteNonQuery()

                ' Adds the counted rows and the zero rows together, leaving one total per employee
                ' and leave type. Example: 2 days taken plus the 0 row gives 2, and an unused type
                ' stays at 0.
                Gn_Cmd.CommandText = "select employee_id,FieldName,leave_id,sum(FieldValue) as FieldValue into " & TempTotal_Leave & " from " & TempLEavename & " group by employee_id,leave_id,FieldName order by employee_id"
                Gn_Cmd.ExecuteNonQuery()

                'Attendance days from day wise
                Gn_Cmd.CommandText = "select Result.* into " & TotalDay_Result & " from( " & _
                    "select distinct (select count(*) " & _
                    "from finalday_attendance " & _
                    "where emp_id = a.emp_id " & _
                    "and att_month<= a.att_month " & _
                    "and att_month between Cdate(@dt_Start) and Cdate(@dt_End)) AS sno,0 as alw_id,'Attendance Days' as Field_Value, a.emp_id as employee_id, str(Format(a.att_month,'dd')) as Field_Name, Format(a.att_month,'yyyy-MM-dd hh:mm:ss') as month_date,Trim(Switch " & _
                    "((a.in_time=a.out_time and b.disp_name='P') ,'MIS',(a.work_id in (1001,1002,1003) and tot_min>0), 'P/'+iif(isnull(b.disp_name),'',b.disp_name),(a.work_id in (1004,1005) and a.day_status<>'Full Day'),'P/A',(a.work_id not in (1001,1002,1003,1004,1005) and a.day_status<>'Full Day' and a.tot_min>0) ,'P/'+iif(isnull(b.disp_name),'',b.disp_name),(a.work_id not in (1001,1002,1003,1004,1005) and a.day_status<>'Full Day' and a.tot_min=0) , 'A/'+iif(isnull(b.disp_name),'',b.disp_name) ,True, iif(isnull(b.disp_name),'',b.disp_name)))  as day_status, Trim(iif(isnull( Trim(c.Employee_Code)),'',Trim(c.Employee_Code))+chr(13)+Trim(c.employee_fname) + ' ' + iif(isnull(Trim(c.employee_lname)),'',Trim(c.employee_lname))+chr(13)+iif(isnull(Trim(c.father_fname)),'',Trim(c.father_fname)) + ' ' + iif(isnull(Trim(c.father_lname)),'',Trim(c.father_lname))+chr(13)+Trim(g.name)+chr(13)+Trim(h.name)+chr(13)+Format(c.birth_date,'dd-MM-yyyy')+chr(13)+Format(c.join_date,'dd-MM-yyyy')) as [Employee Name],c.Employee_Code, Trim(f.name) as  [Branch], Trim(g.name)  as [Department],  Trim(h.name) as  [Designation],c.machine_no as [Machine No],Trim(i.company_nm) as [Company Name]  " & _
                    "from ((((((   " & Emp_Table & "  as emp Left join finalday_attendance a on  a.emp_id=emp.emp_id)Left join emp_common_master b on (a.work_id=b.id and (b.tag_type='LEAVETYPE' or b.tag_type='DAYSTATUS')))" & _
                    "Left join employees c on a.emp_id=c.employee_id)  Left  join branch_master f on c.branch_id=f.id) " & _
                    "Left join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) LEft  join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) Left join company_detail i on c.comp_id=i.id" & _
                    " where (a.att_month between Cdate(@dt_Start) and Cdate(@dt_End))  ) as Result"
                Gn_Cmd.ExecuteNonQuery()

                'Total Attendance 
                Gn_Cmd.CommandText = "insert into " & TotalDay_Result & "   select Switch(a.FieldName ='Worked Days',32,a.FieldName ='Holidays & Weekly Off',33,a.FieldName ='Absent Days',100,a.FieldName ='Total Days', 101,True,102)as sno, " & _
                    "Switch(a.FieldName='Worked Days',0,a.FieldName='Holidays & Weekly Off',0,a.FieldName='Absent Days',3,a.FieldName='Total Days',3,true,4)as  alw_id, Switch(a.FieldName ='Worked Days','Attendance Days',a.FieldName ='Holidays & Weekly Off','Attendance Days',a.FieldName ='Absent Days','',a.FieldName ='Total Days','',True,'')as  Field_Value,a.employee_id,a.FieldName as Field_Name,a.Month_Date,a.FieldValue as day_status, " & _
                    "Trim(iif(isnull(c.Employee_Code),'',c.Employee_Code)+chr(13)+Trim(c.employee_fname) + ' ' + iif(isnull(c.employee_lname),'',c.employee_lname)+chr(13)+iif(isnull(c.father_fname),'',c.father_fname) + ' ' + iif(isnull(c.father_lname),'',c.father_lname)+chr(13)+ Trim(g.name)+chr(13)+Trim(h.name)+chr(13)+Format(c.birth_date,'dd-MM-yyyy')+chr(13)+Format(c.join_date,'dd-MM-yyyy')) as [Employee Name] ," & _
                    "c.Employee_Code, Trim(f.name) as  [Branch], Trim(g.name) as  [Department], Trim(h.name) as  [Designation],c.machine_no as [Machine No],Trim(i.company_nm) as [Company Name] " & _
                    "from ((((" & TempLeaveDtl & " a inner join employees c on a.employee_id=c.employee_id)inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id" & _
                    " and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id  " & _
                    ""
                Gn_Cmd.ExecuteNonQuery()

                'Leave Records
                Gn_Cmd.CommandText = "insert into " & TotalDay_Result & "  select distinct a.leave_id as sno,2 as alw_id,'Leave' as Field_Value,a.employee_id,a.FieldName as Field_Name,Format('01/01/1900','dd-MM-yyyy hh:mm:ss') as Month_Date,str(a.FieldValue) as day_status, " & _
                    "Trim(iif(isnull(c.Employee_Code),'',c.Employee_Code)+chr(13)+ Trim(c.employee_fname) + ' ' + iif(isnull(c.employee_lname),'',c.employee_lname)+chr(13)+iif(isnull(c.father_fname),'',c.father_fname) + ' ' + iif(isnull(c.father_lname),'',c.father_lname)+chr(13)+ Trim(g.name)+chr(13)+Trim(h.name)+chr(13)+Format(c.birth_date,'dd-MM-yyyy')+chr(13)+Format(c.join_date,'dd-MM-yyyy')) as [Employee Name] ," & _
                    "c.Employee_Code, Trim(f.name)as  [Branch], Trim(g.name) as  [Department], Trim(h.name) as  [Designation],c.machine_no as [Machine No],Trim(i.company_nm) as [Company Name] " & _
                    "from ((((((" & TempTotal_Leave & " a  inner join " & Emp_Table & " as emp on  a.employee_id=emp.emp_id)  inner join employees c on a.employee_id=c.employee_id)  inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id) inner join finalday_attendance b on (a.employee_id=b.emp_id and (b.att_month between Cdate(@dt_Start) and Cdate(@dt_End))) "
                Gn_Cmd.ExecuteNonQuery()

                ' row_num pads numeric employee codes with zeros on the left to 49 characters, so
                ' they sort as numbers. Example: 7 sorts before 12 instead of after it.
                ' Non-numeric codes are trimmed and sorted as plain text.
                Gn_Cmd.CommandText = "select *,iif(isnumeric(trim(employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(employee_code)) as row_num  from " & TotalDay_Result & " order by iif(isnumeric(trim(employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(employee_code))"
                InitializeDataAdapter(Gn_Cmd, "ACCESS")
                AccessDataAdapter.Fill(MusterForDs, "Salary_Report")

            Catch ex As Exception
                ' A failure shows its message, and the function still returns the DataSet, which
                ' holds no table if the failing step came before Fill.
                MsgBox(ex.Message)
            Finally
                ' The rollback runs on every path, success included, so nothing done under the
                ' transaction is committed.
                If tranx IsNot Nothing Then tranx.Rollback()
                ' Drop_Table is passed the caller's employee table name, not the generated work
                ' table names, together with strConstring rather than the connectionString
                ' argument.
                Drop_Table(strConstring, Emp_TableNm)
            End Try
        End Using
        Return MusterForDs
    End Function
#End Region

#Region "OD_Leave Report"

    ''' <summary>
    ''' Returns two tables. MyTaken holds every expanded OD day, including days outside the range,
    ''' and Emp_Leave holds one total per entry counted only over days inside the range.
    ''' </summary>
    Public Function sp_OD_Leave_Detail(ByVal connectionString As String, ByVal Emp_TableNm As String, _
                                    ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim OD_LeaveDs As New DataSet
        Dim tranx As OleDbTransaction = Nothing
        Dim Emp_Table As String
        Dim TableTbNumName As String
        Dim DateTableName As String
        Emp_Table = Emp_TableNm

        TableTbNumName = Create_RandomTableName() + "_TempTBNum"
        DateTableName = Create_RandomTableName() + "_DateTable"
        Dim TakenTable As String = Create_RandomTableName() + "_OD"

        Using Conn As New OleDbConnection(connectionString)
            Dim Gn_Cmd As New OleDbCommand
            Dim ExecSqlStr As String
            Try
                Conn.Open()
                tranx = Conn.BeginTransaction
                Gn_Cmd.Connection = Conn
                Gn_Cmd.Transaction = tranx

                Gn_Cmd.Parameters.Add("@dt_Start", OleDb.OleDbType.Date, 10).Value = dt_Start
                Gn_Cmd.Parameters.Add("@dt_End", OleDb.OleDbType.Date, 10).Value = dt_End
                ' Creates an empty one-column number table, which the Month_Calender call fills
                ' before the day expansion runs.
                Gn_Cmd.CommandText = "create table  " & TableTbNumName & "(num number)"
                Gn_Cmd.ExecuteNonQuery()

                ' The expansion below joins on num between 0 and the day count of each leave. It
                ' therefore needs consecutive values from 0 up to the length of the longest leave,
                ' or days go missing.
                Month_Calender(Conn, Gn_Cmd, dt_Start, dt_End, TableTbNumName, "num", "N")

                ' Expands each OD entry (leave_id 1006) into one row per calendar day: a leave
                ' from the 3rd to the 5th joins num 0, 1 and 2 and gives three rows. An entry is
                ' picked when any of its days falls in the range. taken is 1 for full day,
                ' 0.5 for half day, 0.75 for 3/4 day and 0.25 for any other status.
                ExecSqlStr = "SELECT a.employee_id,a.leave_id,a.leave_status, dateadd('d',b.num,a.leave_from) as strdate," & _
                                "switch(leave_status ='full day',1,leave_status='half day',0.5,leave_status='3/4 day',0.75,true,0.25) as taken ," & _
                                "a.leave_from as FromDate, a.leave_till as ToDate,a.reason into " & DateTableName & " FROM " & _
                                "((emp_leave_entry AS a " & _
                                " inner join " & TableTbNumName & " b on (b.num between 0 and datediff('d',a.leave_from,a.leave_till))))" & _
                                " inner join " + Emp_TableNm + " k on a.employee_id=k.emp_id  where a.leave_id=1006 and " & _
                                "( (a.leave_from between cdate(@dt_Start) and cdate(@dt_End)) or " & _
                                "(a.leave_till between cdate(@dt_Start) and cdate(@dt_End) ) or " & _
                                "(a.leave_from < cdate(@dt_Start) and a.leave_till > cdate(@dt_End)) )"
                Gn_Cmd.CommandText = ExecSqlStr
                Gn_Cmd.ExecuteNonQuery()

                ' Adds an autoincrement sno to the expanded days table, giving each row a sequence
                ' number in the MyTaken output.
                Gn_Cmd.CommandText = "alter table " & DateTableName & " add column sno autoincrement"
                Gn_Cmd.ExecuteNonQuery()

                Gn_Cmd.CommandText = "select * from " & DateTableName & ""
                InitializeDataAdapter(Gn_Cmd, "ACCESS")
                AccessDataAdapter.Fill(OD_LeaveDs, "MyTaken")

                ' Totals taken only over the expanded days that fall inside the range. Example:
                ' the range is 1 to 30 June and a full-day OD runs from 29 June to 2 July. It is
                ' expanded to four days, but only the 29th and 30th count, so taken is 2. Grouping
                ' by the entry's dates and reason keeps separate entries apart.
                Gn_Cmd.CommandText = "select employee_id,leave_id,fromdate,todate,leave_status,reason,sum(taken) as taken into " & TakenTable & " from " & DateTableName & _
                                        " where strdate between cdate(@dt_Start) and cdate(@dt_End) group by employee_id,leave_id,fromdate,todate,leave_status,reason"
                Gn_Cmd.ExecuteNonQuery()

                ' The inner joins keep only entries whose employee has branch, department,
                ' designation, company and leave-name records. FromDate and ToDate are formatted
                ' as text for display, while FromDate_Sort keeps the real date.
                ExecSqlStr = "select  distinct  trim(ev.employee_code) as  [Employee Code],(trim(ev.employee_fname)  & ' ' & iif(isnull(ev.employee_lname),' ',trim(ev.employee_lname))) as  [Employee Name],trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation],ev.machine_no as [Machine No],i.company_nm as [Company Name],a.employee_id,a.leave_id,j.disp_name,a.reason,format(a.fromdate,'short date')as FromDate,format(a.ToDate,'short date')as ToDate,a.leave_status,a.taken  " & _
                            " ,iif(isnumeric(trim(ev.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(ev.employee_code))   as Row_num, a.fromdate as FromDate_Sort" & _
                            " From ((((((" & TakenTable & " a inner join employees ev on ev.Employee_id=a.employee_id)" & _
                            "  inner join branch_master   b on   ev.branch_id = b.id )" & _
                            " inner join emp_common_master   c on  (ev.department_id = c.id and c.tag_type = 'department' ) )" & _
                            " inner join emp_common_master   d  on  (ev.designation_id = d.id and d.tag_type='designation') )" & _
                            " inner join  company_detail i on ev.comp_id=i.id) inner join emp_common_master j on j.id = a.leave_id)  " & _
                            " inner join " + Emp_TableNm + " k on a.employee_id=k.emp_id" & _
                            " Order By  iif(isnumeric(trim(ev.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(ev.employee_code)),a.fromdate"

                ' The rows are ordered by the zero-padded employee code, then by each entry's
                ' start date.
                Gn_Cmd.CommandText = ExecSqlStr

                InitializeDataAdapter(Gn_Cmd, "ACCESS")
                AccessDataAdapter.Fill(OD_LeaveDs, "Emp_Leave")
            Catch ex As Exception
                ' On failure the message is shown and the DataSet is returned holding only the
                ' tables filled before the error.
                MsgBox(ex.Message)
            Finally
                ' As in the muster report, the rollback runs on every path, so none of the work
                ' tables is committed.
                If tranx IsNot Nothing Then tranx.Rollback()
                ' The caller's employee table name is passed to Drop_Table here as well, so the
                ' table cannot be reused after this call.
                Drop_Table(strConstring, Emp_TableNm)
            End Try
        End Using

        Return OD_LeaveDs
    End Function


#End Region
End Module
