' Builds a present/absent punch report from an Access database over OLE DB, for the employees
' listed in a given table and a date range. Device punches are read first, and repeated punches
' inside a per-category minute window are tagged as duplicates in memory. The kept rows then pass
' through a chain of randomly named work tables that assign shift ids and attendance dates, pad
' odd days, pair in/out punches and compute minutes. The report type decides which days reach the
' final table, and optional device and punch-tag filters select its rows into "Present_Absent".
' All statements share one connection and transaction, which the code never commits.
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports DALWorkforce.DATAStore
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Imports System.Math
Imports System.Data
Imports Oracle.DataAccess.Types



Partial Module DalModuleFunction


#Region "PRESENT & ABSENT STATEMENT"


    ''' <summary>
    ''' strEmpId is not a list of ids but the name of a table; every employee filter reads it
    ''' through "select * from strEmpId". intRepType 0 reports all paired punches, 1 only days that
    ''' have a zero-minute pair, and 2 only days without one. On any error a message box is shown
    ''' and the DataSet is returned without the report table.
    ''' </summary>
    Public Function MySP_PunchSummary(ByVal connectionString As String, ByVal strEmpId As String, ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal intRepType As Integer = 0, _
    Optional ByVal strDevice_Code As String = "", Optional ByVal strPunchTag As String = "", Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim AccessDs As DataSet, AccessTrans As OleDbTransaction
        Try
            AccessDs = New DataSet
            Using connection As New OleDbConnection(connectionString)
                Dim cmd As New OleDbCommand, dt_In As Date
                Dim MY_dt_EmpPunch As New DataTable
                Dim All_dt As New DataTable, dt_In_InterMediate As DataTable, dt_Minute As Integer
                Dim intMaxRecord As Integer, intLoop As Integer, intEmp As Integer, intEmpCount As Integer, intEmpPunch As Integer, intCount As Integer
                Dim dd_Start As Date
                Dim strDateFilter As String, strReadTag As String

                Dim intFinalPunch As Integer

                Dim strTblName As String, strTblName1 As String, strTblName2 As String
                Dim strEmptyPunchTble As String, strtempTableName As String, strPunchData As String, strMainQuery As String


                ' The end date becomes 23:59:59 of that day, and the extra day added after the
                ' connection opens makes it 23:59:59 of the next day. For an end date D the reads
                ' reach D+1 23:59:59, so out punches of a night shift that starts on D are still
                ' loaded.
                dt_End = dt_End.AddHours(23).AddMinutes(59).AddSeconds(59)
                Try
                    connection.Open()
                    AccessTrans = connection.BeginTransaction
                    cmd.Connection = connection
                    cmd.Transaction = AccessTrans
                    dt_End = dt_End.AddDays(1)
                    ' Both parameters stay on the command for the whole run and are read by later
                    ' statements that use @dt_Start or @dt_End.
                    cmd.Parameters.Add("@dt_Start", OleDbType.Date, 16).Value = dt_Start
                    cmd.Parameters.Add("@dt_End", OleDbType.Date, 16).Value = dt_End

                    ' time_value is the category's rule 1 value and serves as the duplicate window
                    ' in minutes. row counts the same employee's earlier punches, Indate is the
                    ' punch date at midnight, and tag starts as 'N' for every row. Only rows with
                    ' dev_id above '0' and comp_id above 0 are read, ordered by employee and then
                    ' by time.
                    cmd.CommandText = "SELECT T1.punch_month,T1.Emp_id,T1.Card_Number ,format(T1.Att_PunchDownDate,'yyyy/MM/dd') as Att_PunchDownDate ,   T1.att_punchrecdate,T1.Dev_Id,T1.Dev_Location,T1.Dev_Direction,T1.Punch_RawDate,T1.Dev_Verify,T1.Punch_Tag,T1.Aprved_Tag,T1.Apl_userid,T1.comp_id,T1.remarks,(select count(*) from tran_deviceattrec  where emp_id=T1.emp_id and att_punchrecdate<T1.att_punchrecdate ) as row,e.time_value,'N' as tag,cdate(format(T1.att_punchrecdate,'yyyy/MM/dd')) as Indate,0 as shift_id " & _
                    " FROM  ((tran_deviceattrec T1 inner join employees d on T1.emp_id=d.employee_id ) inner join category_master_tra e on (e.id=d.category_id and  e.rule_id=1)) " & _
                    " where T1.dev_id>'0' and T1.comp_id>0 and T1.emp_id in (select * from " & strEmpId & ") and cdate(T1.att_punchrecdate) between cdate(@dt_Start) and  " & _
                        " cdate(@dt_End)  order by T1.emp_id,T1.att_punchrecdate"


                    InitializeDataAdapter(cmd, "ACCESS")
                    AccessDataAdapter.Fill(MY_dt_EmpPunch)
                    ' All_dt receives the tags while MY_dt_EmpPunch stays unchanged for lookups.
                    ' Copy keeps the row order, so the same index points to the same punch in both
                    ' tables.
                    All_dt = MY_dt_EmpPunch.Copy
                    dt_In_InterMediate = New DataTable
                    ' Distinct employee ids, so the duplicate scan runs once per employee.
                    dt_In_InterMediate = MY_dt_EmpPunch.DefaultView.ToTable(True, "Emp_id")
                    ' Find Duplicate Punch Data
                    For intLoop = 0 To dt_In_InterMediate.Rows.Count - 1
                        intEmp = dt_In_InterMediate.Rows(intLoop)(0)
                        For intEmpCount = 0 To MY_dt_EmpPunch.Rows.Count - 1
                            If intEmp = MY_dt_EmpPunch.Rows(intEmpCount).Item("Emp_id") Then
                                dt_In = MY_dt_EmpPunch.Rows(intEmpCount).Item("Indate")
                                ' The date is inserted as text from its default string form, and
                                ' Convert turns the Indate column into a DateTime so the two can
                                ' be compared for the same calendar day.
                                strDateFilter = String.Format("Convert([Indate],'System.DateTime') = '{0}'", dt_In)

                                ' This is the number of punches this employee has on this row's
                                ' day. A day with a single punch skips the window check.
                                intMaxRecord = MY_dt_EmpPunch.Compute("count(att_punchrecdate)", "" & strDateFilter & " and emp_id=" & intEmp.ToString & "")
                                dt_Minute = 0
                                If intMaxRecord = 1 Then
                                    ' This also overwrites a 'D' that an earlier day's reference
                                    ' punch may have set. For example, with a 5-minute window, a
                                    ' punch at 23:58 on a two-punch day can tag a punch at 00:01
                                    ' on the next day. If that next day has only that one punch,
                                    ' it is set back to 'N' when its own row is reached, so a
                                    ' single-punch day always keeps its punch.
                                    All_dt.Rows(intEmpCount).Item("Tag") = "N"
                                Else
                                    ' The time of the current punch becomes the reference that
                                    ' later punches are measured from.
                                    dd_Start = IIf(IsDBNull(MY_dt_EmpPunch.Rows(intEmpCount).Item("att_punchrecdate")), 0, MY_dt_EmpPunch.Rows(intEmpCount).Item("att_punchrecdate"))
                                    strReadTag = All_dt.Rows(intEmpCount).Item("Tag")
                                    dt_Minute = MY_dt_EmpPunch.Rows(intEmpCount).Item("time_value")
                                    intEmpPunch = 0
                                    ' Only a punch that is still 'N' acts as a reference. With a
                                    ' 5-minute window and punches at 0, 4 and 8 minutes, the first
                                    ' tags the second (4 < 5). The third is 8 minutes after the
                                    ' first and so stays 'N', and the tagged second punch is never
                                    ' used as a reference, giving N, D, N.
                                    If strReadTag = "N" Then
                                        ' The scan starts at the reference row and goes to the end
                                        ' of the table, so it covers all of this employee's later
                                        ' punches, not only those on the same day.
                                        For intEmpPunch = intEmpCount To MY_dt_EmpPunch.Rows.Count - 1
                                            If intEmp = MY_dt_EmpPunch.Rows(intEmpPunch).Item("Emp_id") Then
                                                dt_In = MY_dt_EmpPunch.Rows(intEmpPunch).Item("att_punchrecdate")
                                                intFinalPunch = DateDiff(DateInterval.Minute, dd_Start, dt_In)
                                                ' The reference punch itself is skipped; a punch in
                                                ' the same minute gives 0 and counts. Rows are in
                                                ' time order, so only later punches within
                                                ' time_value minutes qualify.
                                                If intEmpPunch <> intEmpCount Then
                                                    If intFinalPunch < dt_Minute Then
                                                        All_dt.Rows(intEmpPunch).Item("Tag") = "D"
                                                    End If
                                                End If
                                            End If
                                        Next
                                    End If
                                End If
                            End If
                        Next
                    Next

                    ' The filter keeps only non-duplicate rows. ToTable, used in the insert below,
                    ' materializes just those rows.
                    All_dt.DefaultView.RowFilter = "Tag='N'"
                    strTblName1 = Create_RandomTableName() & "_emppunchdtlA"
                    ' Dropping these three helper columns leaves the same column list, in the same
                    ' order, as the empty table created next.
                    All_dt.Columns.Remove("tag")
                    All_dt.Columns.Remove("time_value")
                    All_dt.Columns.Remove("row")
                    ' The condition 1=2 makes SELECT INTO create an empty table with the punch
                    ' columns plus Indate and shift_id, ready to receive the kept rows.
                    cmd.CommandText = "SELECT T1.punch_month,T1.Emp_id,T1.Card_Number ,format(T1.Att_PunchDownDate,'yyyy/MM/dd') as Att_PunchDownDate ,   T1.att_punchrecdate,T1.Dev_Id,T1.Dev_Location,T1.Dev_Direction,T1.Punch_RawDate,T1.Dev_Verify,T1.Punch_Tag,T1.Aprved_Tag,T1.Apl_userid,T1.comp_id,T1.remarks,cdate(format(T1.att_punchrecdate,'yyyy/MM/dd')) as Indate,0 as shift_id into " & strTblName1 & _
                         " FROM  tran_deviceattrec T1  where 1=2"
                    cmd.ExecuteNonQuery()
                    ' The filtered rows are passed with the new table's name to BlukInsert_Table,
                    ' so the rest of the work reads punches from strTblName1.
                    BlukInsert_Table(connection, cmd, All_dt.DefaultView.ToTable, strTblName1, "ACCESS", "")

                    ' One window is built per scheduled night shift ('N'). It opens rule 17 hours
                    ' before the shift start on month_date and closes rule 18 hours after the
                    ' shift end on the next day. For a 22:00–06:00 shift with 2 and 3 hours, the
                    ' window runs from 20:00 on day D to 09:00 on D+1.
                    strTblName = Create_RandomTableName() & "_emp_shift_schedule"

                    cmd.CommandText = "select a.employee_id,a.curr_shift_id,dateadd('h',-d.time_value,format([a.month_date],'short Date') &' '& format([b.shift_start],'Short Time'))  as InTime, " & _
                    "dateadd('h',e.time_value,iif(b.shift_status='N',dateadd('d',1,a.month_date), a.month_date) &' '& format(b.shift_end,'Short Time') )  as outTime into " & strTblName & " " & _
                    " from ((((emp_shift_schedule a inner join shift_master b on (a.curr_shift_id=b.id and b.shift_status='N')) inner join employees c on c.employee_id=a.employee_id) inner join category_master_tra d on (d.id=c.category_id and d.rule_id =17)) inner join category_master_tra e on (e.id=c.category_id and e.rule_id =18)) where cdate(a.month_date) between cdate(@dt_Start)  and cdate(@dt_End) and a.employee_id in (select * from " & strEmpId & ")"
                    cmd.ExecuteNonQuery()

                    ' A punch inside a night window gets the scheduled shift, and its Indate moves
                    ' to the window's start date. A 05:50 out punch on D+1 therefore counts toward
                    ' day D.
                    cmd.CommandText = "UPDATE  " & strTblName1 & " INNER JOIN  " & strTblName & "  " & _
                        " ON( [" & strTblName1 & "].[emp_id] = [" & strTblName & "].[employee_id]  and  cdate([" & strTblName1 & "].[att_punchrecdate]) between [" & strTblName & "].[intime] and [" & strTblName & "].[outtime] ) " & _
                        "SET [" & strTblName1 & "].[shift_id]  = [" & strTblName & "].[curr_shift_id] ,[" & strTblName1 & "].[indate]= cdate(format([" & strTblName & "].[intime ],'yyyy/MM/dd')) "
                    cmd.ExecuteNonQuery()

                    ' Scheduled day shifts ('D') are matched on the punch's Indate, which the
                    ' night update may already have moved.
                    cmd.CommandText = "UPDATE ((  " & strTblName1 & " INNER JOIN  emp_shift_schedule   ON( [" & strTblName1 & "].[emp_id] = [emp_shift_schedule].[employee_id]  and  cdate([" & strTblName1 & "].[indate]) = [emp_shift_schedule].[month_date]  ) )" & _
                        " inner join shift_master on( [shift_master].[id]= [emp_shift_schedule].[curr_shift_id]  and [shift_master].[shift_status]='D' )) SET [" & strTblName1 & "].[shift_id]  =[emp_shift_schedule].[curr_shift_id]"
                    cmd.ExecuteNonQuery()


                    ' Month_Calender is given the range and this one-column table to hold the days
                    ' used by the fallback windows below.
                    strTblName2 = Create_RandomTableName() & "_ShiftDays"
                    cmd.CommandText = "create table  " & strTblName2 & "([Days] datetime) "
                    cmd.ExecuteNonQuery()

                    Month_Calender(connection, cmd, dt_Start, dt_End, strTblName2, "Days", "Y")
                    strEmptyPunchTble = Create_RandomTableName() & "_default_Shift"
                    ' Builds fallback night windows from each employee's own shift_id, one per day
                    ' in the Days table (cross join), widened by the rule 17 and rule 18 hours.
                    cmd.CommandText = "select * into " & strEmptyPunchTble & "  from (select dateadd('h',-D.time_value,format([a.days],'short Date') &' '& format([D.shift_start],'Short Time'))  as InTime, " & _
                        "dateadd('h',D.time_valueN,iif(D.shift_status='N',dateadd('d',1,a.days), a.days) &' '& format(D.shift_end,'Short Time') )  as outTime,D.employee_id,D.shift_id  from (select  d.time_value as time_value,e.time_value as time_valueN,c.shift_start as shift_start,c.shift_end,c.shift_status,b.employee_id,b.shift_id  from ((( employees b inner join shift_master c on (b.shift_id=c.id and c.shift_status='N'))" & _
                        " inner join  category_master_tra d on (d.id=b.category_id and d.rule_id =17))  inner join category_master_tra e on (e.id=b.category_id and e.rule_id =18)) where b.employee_id in (select * from " & strEmpId & ") ) as D," & strTblName2 & "  a order by  D.employee_id,a.days ) as res"
                    cmd.ExecuteNonQuery()
                    ' Only rows still without a shift (0 or null) take the fallback shift, and
                    ' their Indate becomes the window's start date, in the same way as the
                    ' scheduled night windows.
                    cmd.CommandText = "update  " & strTblName1 & "  inner join " & strEmptyPunchTble & "  on ([" & strEmptyPunchTble & "].[employee_id]=[" & strTblName1 & "].[emp_id] and ( [" & strTblName1 & "].[shift_id]=0 or [" & strTblName1 & "].[shift_id] is null ) and [" & strTblName1 & "].[att_punchrecdate] between cdate([" & strEmptyPunchTble & "].[intime]) and cdate([" & strEmptyPunchTble & "].[outtime]) )  set [" & strTblName1 & "].[shift_id]=[" & strEmptyPunchTble & "].[shift_id] ,[" & strTblName1 & "].[indate]=format([" & strEmptyPunchTble & "].[Intime],'Short Date') "
                    cmd.ExecuteNonQuery()

                    ' For rows still without a shift, the employee's default shift is applied when
                    ' it is a day shift and no schedule row exists for that Indate.
                    cmd.CommandText = "update (( " & strTblName1 & "  inner join employees on ([employees].[employee_id]=[" & strTblName1 & "].[emp_id] and [" & strTblName1 & "].[shift_id]=0 or [" & strTblName1 & "].[shift_id] is null ))  inner join shift_master on ([shift_master].[id]=[employees].[shift_id] and [shift_master].[shift_status]='D'))  set [" & strTblName1 & "].[shift_id]=[employees].[shift_id]" & _
                        " where (select count(curr_shift_id) from emp_shift_schedule where employee_id=[" & strTblName1 & "].[emp_id]  and    cdate([emp_shift_schedule].[month_date])=cdate([" & strTblName1 & "].[indate]))=0  "
                    cmd.ExecuteNonQuery()
                    ' For rows still without a shift, the employee's default shift is applied when
                    ' the schedule for that Indate holds shift 1001 or 1002.
                    cmd.CommandText = "update ((" & strTblName1 & "  inner join employees on ([employees].[employee_id]=[" & strTblName1 & "].[emp_id] and [" & strTblName1 & "].[shift_id]=0 or [" & strTblName1 & "].[shift_id] is null ))  inner join emp_shift_schedule on ([emp_shift_schedule].[employee_id]=[" & strTblName1 & "].[emp_id] and cdate([" & strTblName1 & "].[indate])=cdate([emp_shift_schedule].[month_date]) and [emp_shift_schedule].[curr_shift_id] in (1001,1002)))  set  [" & strTblName1 & "].[shift_id]=[employees].[shift_id] "
                    cmd.ExecuteNonQuery()


                    ' Rows with no shift assigned by now are left out of every later step.
                    ' row_order starts at 0 and is filled in below.
                    strTblName = Create_RandomTableName() & "_emppunchdtl"
                    cmd.CommandText = "select *,0 as row_order into " & strTblName & " from " & strTblName1 & " where shift_id>0  "
                    cmd.ExecuteNonQuery()

                    ' Any employee day with an odd punch count gets one extra 'Manual', approved
                    ' row that copies the latest values, so each day ends with an even count.
                    ' Punches at 09:00, 13:00 and 18:00 gain a second 18:00 row. That row closes
                    ' the last pair, which then lasts 0 minutes, and report types 1 and 2 select
                    ' on such pairs.
                    cmd.CommandText = "insert into  " & strTblName & "  (emp_id,punch_month,Indate,Att_punchrecdate,Dev_id,Punch_RawDate,punch_tag,Aprved_tag,card_number,comp_id,dev_location,apl_userid,Att_Punchdowndate,dev_direction,dev_verify,shift_id,remarks,row_order) select distinct a.Emp_id,max(a.punch_month) as punch_month ,a.Indate, max(a.att_punchrecdate) as att_punchrecdate ,max(a.Dev_id) as Dev_id,max(a.Punch_RawDate) as Punch_RawDate,'Manual' as punch_tag,'A' as Aprved_Tag,max(a.card_number) as card_number,0 as comp_id,max(a.dev_location) as dev_location,max(a.apl_userid) as apl_userid ,max(a.att_punchdowndate) as att_punchdowndate ,max(a.dev_direction) as dev_direction ,max(a.dev_verify) as Dev_verify,max(shift_id) as shift_id,'' as remarks,0 as row_order from  " & strTblName & "  a GROUP BY  a.Indate,a.emp_id having COUNT(a.Indate) mod 2=1 ORDER BY max(a.att_punchrecdate) "
                    cmd.ExecuteNonQuery()

                    ' This restores the company id on every row, including the padding rows
                    ' inserted with comp_id 0.
                    cmd.CommandText = "update " & strTblName & " inner join employees on [employees].[employee_id]=[" & strTblName & "].[emp_id] set [" & strTblName & "].[comp_id] =[employees].[comp_id]"
                    cmd.ExecuteNonQuery()


                    ' row_order is a 1-based sequence per employee across all days, in time order.
                    ' For one employee with three rows, the first two take 1 and 2 as the counter
                    ' rises. The third sees a different next employee (or is the last row) and
                    ' takes 3, and then the counter resets to 0.
                    cmd.CommandText = "select * from " & strTblName & " order by emp_id, att_punchrecdate"
                    InitializeDataAdapter(cmd, "ACCESS")
                    MY_dt_EmpPunch = New DataTable
                    AccessDataAdapter.Fill(MY_dt_EmpPunch)
                    intCount = 0
                    For intEmpCount = 0 To MY_dt_EmpPunch.Rows.Count - 1
                        intEmp = MY_dt_EmpPunch.Rows(intEmpCount).Item("emp_id")
                        If intEmpCount = MY_dt_EmpPunch.Rows.Count - 1 Then
                            MY_dt_EmpPunch.Rows(intEmpCount).Item("row_order") = intCount + 1
                        Else
                            If intEmp = MY_dt_EmpPunch.Rows(intEmpCount + 1).Item("emp_id") Then
                                intCount = intCount + 1
                                MY_dt_EmpPunch.Rows(intEmpCount).Item("row_order") = intCount
                            Else
                                MY_dt_EmpPunch.Rows(intEmpCount).Item("row_order") = intCount + 1
                                intCount = 0

                            End If
                        End If
                    Next

                    ' The numbered rows are passed back to BlukInsert_Table for the same work
                    ' table.
                    BlukInsert_Table(connection, cmd, MY_dt_EmpPunch, strTblName, "ACCESS", "")

                    strtempTableName = Create_RandomTableName() & "_punchrec"
                    ' sno counts the same employee's rows on the same Indate with a row_order up
                    ' to this row's, which gives the punch's 1-based position within its day. The
                    ' inner join drops rows whose shift_id has no shift_master entry.
                    cmd.CommandText = "select *, (select count(*) from  " & strTblName & " s where cdate(s.indate)=cdate(BB.indate) and row_order<=a.row_order and emp_id=a.emp_id   ) as sno into " & strtempTableName & "  from (select a.*,'' as punch_status from  " & strTblName & " a inner join shift_master b on a.shift_id=b.id) as BB  order by a.emp_id,a.row_order,a.att_punchrecdate"
                    cmd.ExecuteNonQuery()
                    ' Status comes from row_order parity, not from sno. Because the padding step
                    ' leaves every day with an even count, each day starts on an odd row_order, so
                    ' the first punch of a day is always 'I'.
                    cmd.CommandText = "update " & strtempTableName & " set punch_status=iif(row_order mod 2=1 ,'I' , 'O' ) "
                    cmd.ExecuteNonQuery()
                    ' Rows whose Indate is empty cannot be grouped into a day and are removed
                    ' before pairing.
                    cmd.CommandText = "delete from " & strtempTableName & " where indate is null"
                    cmd.ExecuteNonQuery()

                    strPunchData = Create_RandomTableName() & "_punch_data"
                    ' Each 'I' row is joined to the 'O' row on the same employee and day whose sno
                    ' is one higher. When there is no such row, the left join leaves it null and
                    ' out_time falls back to enter_time, which gives a 0-minute pair.
                    cmd.CommandText = "select distinct  a.emp_id,a.punch_month,a.indate,a.att_punchrecdate as  enter_time,iif(isnull(c.att_punchrecdate),a.att_punchrecdate,c.att_punchrecdate) as  out_time,a.dev_id,a.punch_tag,a.aprved_tag,a.card_number,a.comp_id,a.dev_location,a.apl_userid,a.att_punchdowndate,a.dev_direction,a.dev_verify,a.punch_rawdate,a.sno,a.row_order,a.shift_id,a.remarks into  " & strPunchData & _
                " from (( " & strtempTableName & " a inner join  " & strtempTableName & " b on (a.emp_id=b.emp_id and a.indate=b.indate and a.punch_status='I' and a.sno=b.sno)) left  join  " & strtempTableName & " c on (a.emp_id=c.emp_id and a.indate=c.indate and c.punch_status='O' and c.sno=(a.sno+1)))  order by a.emp_id,a.indate "
                    cmd.ExecuteNonQuery()


                    strTblName2 = Create_RandomTableName() & "_emppunch"
                    ' Total_Minute and Total_Min are both the pair's length in minutes, and the
                    ' other status columns start as fixed values. The inner join keeps only
                    ' employees present in employees.
                    cmd.CommandText = "select distinct a.*,DATEDIFF('n',a.enter_time,a.out_time) as Total_Minute,1005 as I_half,1005 as II_half,1005 as Work_status, DATEDIFF('n',a.enter_time,a.out_time) as Total_Min,b.shift_groupid,b.holiday_group,b.leave_group,1005 as work_id,'Full Day' as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute into " & strTblName2 & "  from " & strPunchData & " a inner join  employees b on a.emp_id=b.employee_id  order by a.emp_id,enter_time "

                    cmd.ExecuteNonQuery()

                    ' The end parameter returns to 23:59:59 of the requested end day, so the extra
                    ' day loaded earlier served only for shift matching and pairing.
                    cmd.Parameters("@dt_End").Value = dt_End.AddDays(-1)

                    ' A pair whose out time is earlier than its in time is discarded.
                    cmd.CommandText = "delete from " & strTblName2 & " where total_minute<0 "
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "update " & strTblName2 & " set total_minute=0 where work_status=1007  "
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "update " & strTblName2 & " set  total_min=datediff('n',enter_time,out_time)"
                    cmd.ExecuteNonQuery()
                    ' Punch rows for days outside the requested range are removed here, after
                    ' pairing, so that pairs crossing midnight were already built.
                    cmd.CommandText = "delete from " & strtempTableName & " where  cdate(indate)< cdate(@dt_Start) or cdate(indate)> cdate(@dt_End) "
                    cmd.ExecuteNonQuery()

                    strMainQuery = Create_RandomTableName() & "_All_Punch"
                    ' Type 1 additionally requires a 0-minute pair on the same employee and day.
                    ' The employee must not have left before the first day of the start month
                    ' (01/01/1900 counts as not left), and must have joined by the last day of the
                    ' end month. DateSerial with day 0 of the following month gives that last day,
                    ' so for an end date in March it gives March 31.
                    If intRepType = 1 Then
                        cmd.CommandText = "select distinct cdate(d.indate) as Punch_Date, a.employee_code as [Employee Code], a.card_no as [Card No], " & _
                       " trim(a.employee_fname) &' '& trim(iif(isnull(a.employee_lname),'',a.employee_lname)) as [Employee Name],f.name as [Branch], g.name as [Department], h.name as [Designation],iif(isnull(a.machine_no),'',a.machine_no) as [Machine No],a.employee_id," & _
                       "i.company_nm as [Company Name],j.name as Grade,b.dev_id as dev_id,Switch(iif(isnull(b.punch_tag),0,b.punch_tag)='Device',1,True,0) as punch_tag  into " & strMainQuery & " from (((((((((employees a inner join branch_master f on a.branch_id=f.id) inner join emp_common_master g on (a.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (a.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on (a.comp_id=i.id))" & _
                       " inner join emp_common_master j on (a.grade_id=j.id and j.tag_type='grade')) inner join " & strTblName1 & " b on (a.employee_id=b.emp_id and ((cdate(a.left_date)=cdate('01/01/1900') or  (cdate(a.left_date) >= DateSerial(Year(cdate(@dt_Start)), Month(cdate(@dt_Start)), 1))) and " & _
                       " (a.join_date<=DateSerial(Year(cdate(@dt_End)), Month(cdate(@dt_End)) + 1, 0))))) inner join " & strTblName2 & " c on (b.emp_id=c.emp_id and c.total_minute=0)) inner join " & strtempTableName & " d on (a.employee_id=d.emp_id)) inner join shift_master e on (d.shift_id=e.id and cdate(d.indate) between cdate(@dt_Start) and cdate(@dt_End)))" & _
                       " where b.att_punchrecdate=d.att_punchrecdate and c.indate=d.indate"
                    ElseIf intRepType = 0 Then
                        ' Type 0 does not join the paired table, so every punch of a
                        ' shift-assigned day in range is reported, with the same employment-date
                        ' checks.
                        cmd.CommandText = "select distinct cdate(d.indate) as Punch_Date, a.employee_code as [Employee Code], a.card_no as [Card No], " & _
                       " trim(a.employee_fname) &' '& trim(iif(isnull(a.employee_lname),'',a.employee_lname)) as [Employee Name],f.name as [Branch], g.name as [Department], h.name as [Designation],iif(isnull(a.machine_no),'',a.machine_no) as [Machine No],a.employee_id," & _
                       "i.company_nm as [Company Name],j.name as Grade,b.dev_id as dev_id,Switch(iif(isnull(b.punch_tag),0,b.punch_tag)='Device',1,True,0) as punch_tag  into " & strMainQuery & " from ((((((((employees a inner join branch_master f on a.branch_id=f.id) inner join emp_common_master g on (a.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (a.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on (a.comp_id=i.id))" & _
                       " inner join emp_common_master j on (a.grade_id=j.id and j.tag_type='grade')) inner join " & strTblName1 & "  b on (a.employee_id=b.emp_id and ((cdate(a.left_date)=cdate('01/01/1900') or  (cdate(a.left_date) >= DateSerial(Year(cdate(@dt_Start)), Month(cdate(@dt_Start)), 1))) and " & _
                       " (a.join_date<=DateSerial(Year(cdate(@dt_End)), Month(cdate(@dt_End)) + 1, 0))))) inner join " & strtempTableName & " d on (a.employee_id=d.emp_id)) inner join shift_master e on (d.shift_id=e.id and cdate(d.indate) between cdate(@dt_Start) and cdate(@dt_End)))" & _
                       " where b.att_punchrecdate=d.att_punchrecdate"
                    ElseIf intRepType = 2 Then
                        ' Before building the report, type 2 deletes every pair on any employee
                        ' day that has a 0-minute pair, so only fully paired days remain for the
                        ' join.
                        cmd.CommandText = "delete from " & strTblName2 & " as a where indate in (select indate from " & strTblName2 & " where emp_id=a.emp_id and indate=a.indate and total_minute=0)"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "select distinct cdate(d.indate) as Punch_Date, a.employee_code as [Employee Code], a.card_no as [Card No], " & _
                       " trim(a.employee_fname) &' '& trim(iif(isnull(a.employee_lname),'',a.employee_lname)) as [Employee Name],f.name as [Branch], g.name as [Department], h.name as [Designation],iif(isnull(a.machine_no),'',a.machine_no) as [Machine No],a.employee_id," & _
                       "i.company_nm as [Company Name],j.name as Grade,b.dev_id as dev_id,Switch(iif(isnull(b.punch_tag),0,b.punch_tag)='Device',1,True,0) as punch_tag  into " & strMainQuery & " from (((((((((employees a inner join branch_master f on a.branch_id=f.id) inner join emp_common_master g on (a.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (a.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on (a.comp_id=i.id))" & _
                       " inner join emp_common_master j on (a.grade_id=j.id and j.tag_type='grade')) inner join " & strTblName1 & "  b on (a.employee_id=b.emp_id and ((cdate(a.left_date)=cdate('01/01/1900') or  (cdate(a.left_date) >= DateSerial(Year(cdate(@dt_Start)), Month(cdate(@dt_Start)), 1))) and " & _
                       " (a.join_date<=DateSerial(Year(cdate(@dt_End)), Month(cdate(@dt_End)) + 1, 0))))) inner join " & strTblName2 & "  c on (b.emp_id=c.emp_id)) inner join " & strtempTableName & " d on (a.employee_id=d.emp_id)) inner join shift_master e on (d.shift_id=e.id and cdate(d.indate) between cdate(@dt_Start) and cdate(@dt_End)))" & _
                       " where b.att_punchrecdate=d.att_punchrecdate and c.indate=d.indate"
                    End If
                    ' For an intRepType other than 0, 1 or 2, CommandText still holds the earlier
                    ' date-range delete. In that case no report table is created, and the select
                    ' below raises an error that lands in the Catch.
                    cmd.ExecuteNonQuery()
                    ' The date parameters are removed so the final select only carries the filter
                    ' parameters added for it.
                    cmd.Parameters.Clear()
                    ' The four branches choose the filter by which of the device code and punch
                    ' tag are non-blank. strPunchTag goes through CDbl, so a non-numeric value
                    ' throws into the Catch. In the report table, punch_tag is 1 for 'Device'
                    ' punches and 0 otherwise, so "1" selects device punches.
                    If strDevice_Code.Trim.Length > 0 And strPunchTag.Trim.Length > 0 Then
                        ' Row_num pads numeric employee codes with leading zeros to 49 characters
                        ' so they sort as numbers in text: "7" becomes "000…7" and sorts before
                        ' "000…12". Non-numeric codes sort as trimmed text.
                        cmd.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & strMainQuery & " where employee_id > 0  and dev_id = @Device_Code and punch_tag=@Punch_Tag order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code]))"
                        cmd.Parameters.Add("@Device_Code", OleDbType.VarWChar).Value = strDevice_Code
                        cmd.Parameters.Add("@Punch_Tag", OleDbType.Double).Value = CDbl(strPunchTag)
                    ElseIf strDevice_Code.Trim.Length = 0 And strPunchTag.Trim.Length > 0 Then
                        cmd.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & strMainQuery & " where employee_id > 0  and punch_tag=@Punch_Tag order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code]))"
                        cmd.Parameters.Add("@Punch_Tag", OleDbType.Double).Value = CDbl(strPunchTag)
                    ElseIf strDevice_Code.Trim.Length > 0 And strPunchTag.Trim.Length = 0 Then
                        cmd.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & strMainQuery & " where employee_id > 0  and dev_id = @Device_Code order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code]))"
                        cmd.Parameters.Add("@Device_Code", OleDbType.VarWChar).Value = strDevice_Code
                    Else
                        cmd.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & strMainQuery & " where employee_id > 0  order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code]))"
                    End If
                    InitializeDataAdapter(cmd, "ACCESS")
                    ' The result lands in AccessDs as the table "Present_Absent", which is what
                    ' callers receive.
                    AccessDataAdapter.Fill(AccessDs, "Present_Absent")

                Catch ex As Exception
                    ' After Rollback the transaction no longer holds a connection, so the check in
                    ' Finally skips a second rollback.
                    If AccessTrans IsNot Nothing Then AccessTrans.Rollback()
                    MsgBox(ex.Message)
                Finally
                    ' On the success path this rolls back everything written inside the
                    ' transaction, including the work-table changes made during this run.
                    If AccessTrans IsNot Nothing AndAlso AccessTrans.Connection IsNot Nothing Then
                        AccessTrans.Rollback()
                    End If
                    ' This runs whether or not the report was built, and passes Drop_Table the
                    ' connection string and the employee-list table name.
                    Call Drop_Table(connectionString, strEmpId)
                End Try
            End Using

        Catch ex As Exception
            ' Errors raised outside the inner handler also end in a message box, and AccessDs is
            ' returned with whatever it holds at that point.
            MsgBox(ex.Message)
        End Try
        Return AccessDs
    End Function

#End Region

End Module
