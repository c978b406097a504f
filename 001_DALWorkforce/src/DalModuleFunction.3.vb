' Builds a one-day list of attendance exceptions from raw device punches in an Access database
' reached through OLE DB. The exceptions are late arrival, early departure, absence, code-1006
' days and leave. SP_Scheduler_Att_Process does all its work on one connection and one
' transaction. It builds a chain of SELECT INTO work tables, each read by the next: on-roll
' employees, deduplicated punches, shift assignment, in/out pairs, leave, weekly-off, holiday and
' absent days, daily totals, then break, late, early and overtime minutes and category rule
' adjustments. Steps that are awkward in Access SQL run as DataTable loops, and BlukInsert_Table
' sends their rows back. The run also deletes and re-inserts this month's 'ATT' rows in
' emp_leave_entry, then filters the last table by shift_status and rep_type into the returned
' DataSet, drops the work tables and commits; any exception rolls back.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess.Types

Partial Module DalModuleFunction

    ''' <summary>
    ''' enter_date sets both the month that is processed and the day that is reported. shift_status
    ''' 'D' or 'N' picks day-shift or night-shift records, and rep_type 'LA', 'ED', 'A', 'OD' or 'L'
    ''' picks the final filter. The result holds one table named Attendance_info. On a failure the
    ''' error message is shown in a message box and the DataSet comes back without that table.
    ''' </summary>
    Public Function SP_Scheduler_Att_Process(ByVal connectionString As String, ByVal enter_date As Date, _
                                             ByVal rep_type As String, ByVal shift_status As String, _
                                             Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim objdataset As DataSet = Nothing
        Try
            ' The DataSet is created before the connection opens, so the Return at the end hands
            ' back an empty DataSet, not Nothing, when the inner work fails.
            objdataset = New DataSet
            ' The Using block closes the connection on every exit path, including after the inner
            ' catch has rolled back. One OleDbCommand is reused for every statement below. Each
            ' step must therefore set CommandText before it executes, and the adapter reads
            ' whatever text is current when Fill runs.
            Using objOleDb As New OleDbConnection(connectionString)
                Dim objOleDbCmd As New OleDbCommand
                Dim objOleDbTransaction As OleDbTransaction
                Dim tstart_date, tend_date As Date
                Dim dt_AttData, dt_PunchRec As New DataTable
                Dim dt_AttData1 As DataTable
                Dim days_inmonth As Integer
                Dim emp_id, row_no, curr_shift_ID As Integer
                Dim cnt_PunchInOut As Integer
                Dim tempEmployee As String
                Dim temp_Table As String
                Dim temp_Table_Emp_Team_C As String

                ' tstart_date is midnight on the first day of enter_date's month. For example,
                ' enter_date on day 17 at 15:30 has 16 days taken from its date part, which gives
                ' day 1 at 00:00. It bounds every date range below, and its month and year tag the
                ' leave entries written later.
                tstart_date = DateAdd(DateInterval.Day, -(enter_date.Day - 1), enter_date.Date)
                tend_date = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Month, 1, enter_date))
                days_inmonth = tstart_date.Month
                curr_shift_ID = tstart_date.Year

                Try
                    objOleDb.Open()
                    ' While a local transaction is pending, OleDb refuses to run a command on this
                    ' connection unless the command's Transaction property is that transaction.
                    ' The shared command is therefore bound once here, and every later statement
                    ' runs inside the transaction, including the helper calls that receive
                    ' objOleDbCmd.
                    objOleDbTransaction = objOleDb.BeginTransaction()
                    objOleDbCmd.Connection = objOleDb
                    objOleDbCmd.Transaction = objOleDbTransaction

                    tend_date = DateAdd(DateInterval.Day, 1, tend_date)
                    ' Every work table name is a Create_RandomTableName result plus a suffix. Some
                    ' suffixes repeat while both tables still exist (_emp_leave_entry and
                    ' _Dates_24 are each used twice), so names stay distinct only through the
                    ' random part.
                    tempEmployee = Create_RandomTableName() & "_strEmpId"
                    ' An employee counts as on roll when left_date equals the 1900-01-01 value or
                    ' falls after tend_date. Dates are spliced into the SQL through Date-to-string
                    ' conversion, so cdate in the query must read back the format the process
                    ' culture produces; this holds for every date literal below. The one-column
                    ' emp_id table built here limits almost every later query.
                    objOleDbCmd.CommandText = "select distinct employee_id as emp_id into " & tempEmployee & " from employees " & _
                                         " where (cdate(left_date)=cdate('1900-01-01') or cdate(left_date)>cdate('" & tend_date & "'))"
                    objOleDbCmd.ExecuteNonQuery()

                    ' Reads the window's punches for on-roll employees, inner-joined to the
                    ' category's rule_id 1 row, whose time_value becomes the minute gap used by
                    ' the duplicate loop. An employee whose category has no rule 1 row contributes
                    ' no punches at all. Indate is the punch's calendar date, tag starts as 'N'
                    ' and shift_id as 0. The left join to every earlier-or-equal punch of the same
                    ' employee yields row, a running count that is removed before the punches are
                    ' stored.
                    objOleDbCmd.CommandText = "select M.punch_month,M.Emp_id,M.Card_Number ,M.Att_PunchDownDate , M.att_punchrecdate,M.Dev_Id,M.Dev_Location,M.Dev_Direction,M.Punch_RawDate,M.Dev_Verify,M.Punch_Tag,M.Aprved_Tag,M.Apl_userid,M.comp_id,M.remarks,M.time_value,M.tag,M.Indate,M.shift_id ,count(*) as row " _
                              & "from (SELECT T1.punch_month,T1.Emp_id,T1.Card_Number ,format(T1.Att_PunchDownDate,'yyyy/MM/dd') as Att_PunchDownDate , T1.att_punchrecdate," _
                              & "T1.Dev_Id,T1.Dev_Location,T1.Dev_Direction,T1.Punch_RawDate,T1.Dev_Verify,T1.Punch_Tag,T1.Aprved_Tag,T1.Apl_userid,T1.comp_id,T1.remarks,e.time_value,'N' as tag,cdate(format(T1.att_punchrecdate,'yyyy/MM/dd')) as Indate,0 as shift_id " _
                              & " FROM  ((tran_deviceattrec T1 inner join employees d on T1.emp_id=d.employee_id ) inner join category_master_tra e on (e.id=d.category_id and  e.rule_id=1))" _
                              & "    where T1.emp_id in (select * from " & tempEmployee & ")" _
                              & " and cdate(T1.att_punchrecdate) between cdate('" & tstart_date & "') and   cdate('" & tend_date & "') " _
                              & " order by T1.emp_id,T1.att_punchrecdate) as M" _
                              & " left  join  tran_deviceattrec T on (T.emp_id=M.emp_id and T.att_punchrecdate<=M.att_punchrecdate)" _
                              & " group by M.punch_month,M.Emp_id,M.Card_Number ,M.Att_PunchDownDate , M.att_punchrecdate,M.Dev_Id,M.Dev_Location,M.Dev_Direction,M.Punch_RawDate,M.Dev_Verify,M.Punch_Tag,M.Aprved_Tag,M.Apl_userid,M.comp_id,M.remarks,M.time_value,M.tag,M.Indate,M.shift_id  " _
                              & " order by T1.emp_id,T1.att_punchrecdate"

                    ' InitializeDataAdapter receives the command with its current text, and
                    ' AccessDataAdapter.Fill then loads the punch rows in employee and time order.
                    InitializeDataAdapter(objOleDbCmd, "ACCESS")
                    AccessDataAdapter.Fill(dt_AttData)

                    ' dt_PunchRec is a copy with the same row order, so index i points to the same
                    ' punch in both tables. dt_AttData is only read, while tags are written to the
                    ' copy and read back from it.
                    dt_PunchRec = dt_AttData.Copy
                    Dim dt_AttData2 As New DataTable
                    Dim dv2 As DataView = dt_AttData.DefaultView
                    ' Lists the distinct Emp_id values. Each employee pass below scans the whole
                    ' table and acts only on that employee's rows.
                    dt_AttData2 = dv2.ToTable(True, "Emp_id")
                    For f As Integer = 0 To dt_AttData2.Rows.Count - 1
                        emp_id = dt_AttData2.Rows(f)(0)
                        For i As Integer = 0 To dt_AttData.Rows.Count - 1
                            Dim cnt_row As Integer
                            If emp_id = dt_AttData.Rows(i)("Emp_id") Then
                                Dim InDate As Date = dt_AttData.Rows(i)("Indate")
                                Dim filter As String = String.Format("Convert([Indate],'System.DateTime') = '{0}'", InDate)
                                ' Counts this employee's punches on the same Indate. A lone punch
                                ' that day is kept without any gap check.
                                cnt_row = dt_AttData.Compute("count(att_punchrecdate)", "" & filter & " and emp_id=" & emp_id.ToString & "")
                                Dim ti As Integer = 0
                                ' A lone punch on its Indate is set back to 'N'. This also undoes
                                ' a 'D' set by a scan that began from a punch late the evening
                                ' before and fell within the gap.
                                If cnt_row = 1 Then
                                    dt_PunchRec.Rows(i)("Tag") = "N"
                                Else

                                    Dim date_in As Date = IIf(IsDBNull(dt_AttData.Rows(i)("att_punchrecdate")), 0, dt_AttData.Rows(i)("att_punchrecdate"))
                                    Dim tag As String = dt_PunchRec.Rows(i)("Tag")
                                    ' curr_shift_ID is reused here as the minute threshold, taken
                                    ' from the rule 1 row that each punch carries.
                                    curr_shift_ID = dt_AttData.Rows(i)("time_value")
                                    ti = 0
                                    ' Only a punch still tagged 'N' opens a scan. The tag is read
                                    ' from dt_PunchRec, which earlier passes have already changed,
                                    ' so a punch already marked 'D' never marks others. Every
                                    ' later row of the same employee whose minute distance from
                                    ' this punch is below time_value is tagged 'D'.
                                    ' Example with time_value 5: 09:00, 09:03 and 09:07 keep 09:00
                                    ' and 09:07 and drop 09:03.
                                    If tag = "N" Then
                                        ' j runs to the end of the whole table, and the check
                                        ' below skips other employees. Because rows are ordered by
                                        ' employee and time, j visits only this employee's later
                                        ' punches, including those on later days.
                                        For j As Integer = i To dt_AttData.Rows.Count - 1
                                            If emp_id = dt_AttData.Rows(j)("Emp_id") Then
                                                Dim date_out As Date = dt_AttData.Rows(j)("att_punchrecdate")
                                                ' DateDiff by minute counts minute boundaries
                                                ' crossed, not elapsed seconds, so 09:00:59 to
                                                ' 09:01:00 gives 1. The row itself is skipped; another
                                                ' punch in the same clock minute gives 0 and is
                                                ' tagged 'D'.
                                                ti = DateDiff(DateInterval.Minute, date_in, date_out)
                                                If j <> i Then
                                                    If ti < curr_shift_ID Then
                                                        dt_PunchRec.Rows(j)("Tag") = "D"
                                                    End If
                                                End If
                                            End If
                                        Next
                                    End If
                                End If

                            End If
                        Next
                    Next

                    dt_PunchRec.DefaultView.RowFilter = "Tag='N'"
                    Dim TempTable As String = Create_RandomTableName() & "_emppunchdtlA"

                    ' Removing tag, time_value and row leaves 17 columns in the same order as the
                    ' TempTable built just below, which is the table given to BlukInsert_Table.
                    dt_PunchRec.Columns.Remove("tag")
                    dt_PunchRec.Columns.Remove("time_value")
                    dt_PunchRec.Columns.Remove("row")
                    ' SELECT INTO with the always-false where 1=2 copies column names and types
                    ' without rows. The result is an empty TempTable whose Indate holds a date and
                    ' whose shift_id starts at 0 for the shift steps.
                    objOleDbCmd.CommandText = "SELECT T1.punch_month,T1.Emp_id,T1.Card_Number ,format(T1.Att_PunchDownDate,'yyyy/MM/dd') as Att_PunchDownDate ,  " _
                                             & " T1.att_punchrecdate,T1.Dev_Id,T1.Dev_Location,T1.Dev_Direction,T1.Punch_RawDate,T1.Dev_Verify,T1.Punch_Tag,T1.Aprved_Tag,T1.Apl_userid,T1.comp_id,T1.remarks,cdate(format(T1.att_punchrecdate,'yyyy/MM/dd')) as Indate,0 as shift_id into " & TempTable & " FROM  tran_deviceattrec T1  where 1=2"
                    objOleDbCmd.ExecuteNonQuery()
                    ' Hands the kept punches to BlukInsert_Table for TempTable. From here on the
                    ' work continues in SQL.
                    BlukInsert_Table(objOleDb, objOleDbCmd, dt_PunchRec.DefaultView.ToTable, TempTable, "ACCESS", "")

                    Dim tempEmpShiftSchedule As String = Create_RandomTableName() & "_emp_shift_schedule"

                    ' Builds one window per scheduled night shift ('N') in the period. InTime is
                    ' month_date at shift_start minus the rule 17 time_value in hours; outTime is
                    ' the next day at shift_end plus the rule 18 time_value in hours. For example,
                    ' start 22:00, end 06:00, rule 17 = 2 and rule 18 = 3 give 20:00 to 09:00 next
                    ' morning. Employees whose category lacks either rule row get no window.
                    objOleDbCmd.CommandText = "select a.employee_id,a.curr_shift_id," _
                                             & "dateadd('h',-d.time_value,format([a.month_date],'short Date') &' '& format([b.shift_start],'Short Time'))  as InTime, " _
                                             & "dateadd('h',e.time_value,iif(b.shift_status='N',dateadd('d',1,a.month_date), a.month_date) &' '& format(b.shift_end,'Short Time') )  as outTime" _
                                             & " into " & tempEmpShiftSchedule & "  from ((((emp_shift_schedule a inner join shift_master b on (a.curr_shift_id=b.id and b.shift_status='N'))" _
                                             & " inner join employees c on c.employee_id=a.employee_id)" _
                                             & " inner join category_master_tra d on (d.id=c.category_id and d.rule_id =17))" _
                                             & " inner join category_master_tra e on (e.id=c.category_id and e.rule_id =18))" _
                                             & " where cdate(a.month_date) between cdate('" & tstart_date & "')  and cdate('" & tend_date & "')" _
                                             & " and clng(a.employee_id) in (select clng(emp_id) from " & tempEmployee & ")"
                    objOleDbCmd.ExecuteNonQuery()

                    ' A punch inside a scheduled night window takes that shift, and its Indate
                    ' moves to the window's start date. A 02:00 punch after a 22:00 start is
                    ' therefore counted on the evening's date.
                    objOleDbCmd.CommandText = "UPDATE  " & TempTable & "" _
                                              & " INNER JOIN  " & tempEmpShiftSchedule & "" _
                                             & "   ON( [" & TempTable & "].[emp_id] = [" & tempEmpShiftSchedule & "].[employee_id]  and  cdate([" & TempTable & "].[att_punchrecdate]) between [" & tempEmpShiftSchedule & "].[intime] and [" & tempEmpShiftSchedule & "].[outtime] )" _
                                            & " SET [" & TempTable & "].[shift_id]  = [" & tempEmpShiftSchedule & "].[curr_shift_id] ,[" & TempTable & "].[indate]= cdate(format([" & tempEmpShiftSchedule & "].[intime ],'yyyy/MM/dd')) "
                    objOleDbCmd.ExecuteNonQuery()

                    ' Day shifts ('D') are matched on the schedule entry for the punch's Indate.
                    ' This runs after the night update and does not test shift_id, so where both
                    ' match the day shift wins.
                    objOleDbCmd.CommandText = "UPDATE ((  " & TempTable & "" _
                                             & " INNER JOIN  emp_shift_schedule  " _
                                            & " ON( [" & TempTable & "].[emp_id] = [emp_shift_schedule].[employee_id]  and  cdate([" & TempTable & "].[indate]) = [emp_shift_schedule].[month_date]  ) )" _
                                            & " inner join shift_master on( [shift_master].[id]= [emp_shift_schedule].[curr_shift_id]  and [shift_master].[shift_status]='D' ))" _
                                            & " SET [" & TempTable & "].[shift_id]  =[emp_shift_schedule].[curr_shift_id]"

                    objOleDbCmd.ExecuteNonQuery()


                    ' ShiftDays has one Days column and Month_Calender fills it for tstart_date to
                    ' tend_date. The default-shift query crosses it with each employee.
                    Dim ShiftDays As String = Create_RandomTableName() & "_ShiftDays"
                    objOleDbCmd.CommandText = "create table  " & ShiftDays & "([Days] datetime) "
                    objOleDbCmd.ExecuteNonQuery()

                    Month_Calender(objOleDb, objOleDbCmd, tstart_date, tend_date, ShiftDays, "Days", "Y")

                    Dim TempTable3 As String
                    TempTable3 = Create_RandomTableName() & "_default_Shift"
                    ' These are the same windows built from each employee's default shift in
                    ' employees, for every day in ShiftDays through the cross join, with the same
                    ' rule 17 and rule 18 offsets.
                    objOleDbCmd.CommandText = "select * into " & TempTable3 & "  from (select dateadd('h',-D.time_value,format([a.days],'short Date') &' '& format([D.shift_start],'Short Time'))  as InTime," _
                                            & " dateadd('h',D.time_valueN,iif(D.shift_status='N',dateadd('d',1,a.days), a.days) &' '& format(D.shift_end,'Short Time') )  as outTime,D.employee_id,D.shift_id" _
                                            & "  from (select  d.time_value as time_value,e.time_value as time_valueN,c.shift_start as shift_start,c.shift_end,c.shift_status,b.employee_id,b.shift_id" _
                                            & "  from ((( employees b inner join shift_master c on (b.shift_id=c.id and c.shift_status='N')) inner join  category_master_tra d" _
                                            & " on (d.id=b.category_id and d.rule_id =17))  inner join category_master_tra e on (e.id=b.category_id and e.rule_id =18))" _
                                            & " where b.employee_id in (select * from " & tempEmployee & ") ) as D," & ShiftDays & "  a order by  D.employee_id,a.days ) as res"
                    objOleDbCmd.ExecuteNonQuery()

                    ' First fallback for punches still without a shift. A punch inside the default
                    ' night window takes the employee's default shift, and its Indate becomes the
                    ' window start's Short Date. Scheduled windows were applied first, so they
                    ' take precedence.
                    objOleDbCmd.CommandText = "update  " & TempTable & "  inner join " & TempTable3 & "  on ([" & TempTable3 & "].[employee_id]=[" & TempTable & "].[emp_id] and ( [" & TempTable & "].[shift_id]=0 or [" & TempTable & "].[shift_id] is null ) and [" & TempTable & "].[att_punchrecdate] between cdate([" & TempTable3 & "].[intime]) and cdate([" & TempTable3 & "].[outtime]) ) " _
                                              & " set [" & TempTable & "].[shift_id]=[" & TempTable3 & "].[shift_id] ,[" & TempTable & "].[indate]=format([" & TempTable3 & "].[Intime],'Short Date') "
                    objOleDbCmd.ExecuteNonQuery()


                    ' Next fallback: punches still without a shift take the employee's default day
                    ' shift. This happens only on days where emp_shift_schedule has no row for
                    ' that employee, so a scheduled day never gets the default.
                    objOleDbCmd.CommandText = "update (( " & TempTable & "  inner join employees on ([employees].[employee_id]=[" & TempTable & "].[emp_id] and [" & TempTable & "].[shift_id]=0 or [" & TempTable & "].[shift_id] is null )) " _
                                             & " inner join shift_master on ([shift_master].[id]=[employees].[shift_id] and [shift_master].[shift_status]='D')) " _
                                             & " set [" & TempTable & "].[shift_id]=[employees].[shift_id] where (select count(curr_shift_id) from emp_shift_schedule where employee_id=[" & TempTable & "].[emp_id]  and " _
                                             & "   cdate([emp_shift_schedule].[month_date])=cdate([" & TempTable & "].[indate]))=0  "
                    objOleDbCmd.ExecuteNonQuery()

                    ' Punches still without a shift on days whose schedule entry is 1001 or 1002
                    ' take the default shift from employees. These are the same codes the
                    ' weekly-off steps write.
                    objOleDbCmd.CommandText = "update ((" & TempTable & "  inner join employees on ([employees].[employee_id]=[" & TempTable & "].[emp_id] and [" & TempTable & "].[shift_id]=0 or [" & TempTable & "].[shift_id] is null )) " _
                                             & " inner join emp_shift_schedule on ([emp_shift_schedule].[employee_id]=[" & TempTable & "].[emp_id] and cdate([" & TempTable & "].[indate])=cdate([emp_shift_schedule].[month_date]) and [emp_shift_schedule].[curr_shift_id] in (1001,1002)))" _
                                             & "  set  [" & TempTable & "].[shift_id]=[employees].[shift_id] "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim TempTable2 As String
                    TempTable2 = Create_RandomTableName() & "_emppunchdtl"

                    ' Only punches that received a shift go on. row_order is a placeholder that is
                    ' numbered later in memory.
                    objOleDbCmd.CommandText = "select *,0 as row_order into " & TempTable2 & " from " & TempTable & " where shift_id>0  "
                    objOleDbCmd.ExecuteNonQuery()


                    Dim AutoShift As String
                    AutoShift = Create_RandomTableName() & "_autoshift"
                    Dim AutoShift_N As String
                    AutoShift_N = Create_RandomTableName() & "_autoshift_night"
                    Dim AutoShift_D As String
                    AutoShift_D = Create_RandomTableName() & "_autoshift_day"

                    ' Builds the auto-shift candidates: each shift in the employee's group when
                    ' autoshift_alwd is 'Yes' and the category has rows for rules 105, 106, 18 and
                    ' 17 and an applied rule 104. time_from is shift_start less the rule 105
                    ' minutes, and time_till is shift_start plus the rule 106 minutes; start 09:00
                    ' with 15 and 30 gives 08:45 to 09:30. For night shifts, min_shift_start and
                    ' max_shift_end shift the start and end by the rule 17 and rule 18 hours; for
                    ' day shifts both are shift_end.
                    objOleDbCmd.CommandText = "select a.employee_id,a.shift_groupid,b.master_id,c.name,c.shift_start,c.shift_end,c.shift_minute,c.shift_status," _
                                               & "dateadd('n',-d.time_value,cdate((format(shift_start,'yyyy/MM/dd') &' '& format(shift_start,'Short Time')) )) as time_from," _
                                               & " dateadd('n',+ e.time_value,cdate((format(shift_start,'yyyy/MM/dd') &' '& format(shift_start,'Short Time')))) as time_till," _
                                               & " iif(c.shift_status='D' ,c.shift_end ,dateadd('h',- g.time_value,cdate((format(shift_start,'yyyy/MM/dd') &' '& format(shift_start,'Short Time'))))) as min_shift_start," _
                                               & " iif(c.shift_status='D' , c.shift_end , dateadd('h',+f.time_value,cdate((format(shift_end,'yyyy/MM/dd') &' '& format(shift_end,'Short Time')))) ) as max_shift_end " _
                                               & " into " & AutoShift & " from((((((( employees a" _
                                               & " inner join grp_master_assign b on (a.shift_groupid=b.grp_id and a.autoshift_alwd='Yes'))" _
                                               & " inner join shift_master c on b.master_id=c.id)" _
                                               & " inner join category_master_tra d on (a.category_id=d.id and d.rule_id=105))" _
                                               & " inner join category_master_tra e on (a.category_id=e.id and e.rule_id=106))" _
                                               & " inner join category_master_tra f on (a.category_id=f.id and f.rule_id=18))" _
                                               & "    inner join category_master_tra g on (a.category_id=g.id and g.rule_id=17))" _
                                               & " inner join category_master_tra h on (a.category_id=h.id and h.rule_id=104 and h.applied=1))" _
                                               & "   where employee_id in (select emp_id from " & tempEmployee & ")" _
                                               & " order by a.employee_id,b.grp_id,b.master_id  "
                    objOleDbCmd.ExecuteNonQuery()

                    ' Night and day candidates are split so each kind can be matched separately.
                    objOleDbCmd.CommandText = "select * into " & AutoShift_N & " from " & AutoShift & " where shift_status='N' "
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "select * into " & AutoShift_D & "  from " & AutoShift & "  where shift_status='D'"
                    objOleDbCmd.ExecuteNonQuery()

                    Dim day_shift_punch As String
                    day_shift_punch = Create_RandomTableName() & "_day_shift"

                    ' Finds the earliest punch per employee and Indate that falls in any day
                    ' candidate's start window. Only the time of day of time_from and time_till is
                    ' used, placed on the punch's own date.
                    objOleDbCmd.CommandText = " select a.emp_id,a.indate,min(a.att_punchrecdate) as in_time into " & day_shift_punch & " from  " & TempTable2 & " a" _
                                              & " inner join " & AutoShift_D & " b on a.emp_id=b.employee_id and ( cdate(a.att_punchrecdate)>=cdate((format(a.att_punchrecdate,'yyyy/MM/dd')  &' '& format(b.time_from,'Short Time')) )" _
                                              & "  and cdate(a.att_punchrecdate)<=cdate((Format(a.att_punchrecdate,'yyyy/MM/dd') &' '& format(b.time_till,'Short Time')) ))" _
                                              & " group by emp_id,indate"
                    objOleDbCmd.ExecuteNonQuery()

                    Dim tempEmpPunchDtlN As String
                    tempEmpPunchDtlN = Create_RandomTableName() & "_emppunchdtl_N"
                    ' Finds the earliest punch per employee and Indate in a night candidate's
                    ' start window. Indates already claimed by a day start above are skipped, so a
                    ' day match takes priority.
                    objOleDbCmd.CommandText = "select a.emp_id,a.indate,min(a.att_punchrecdate) as in_time into " & tempEmpPunchDtlN & "  " _
                                              & " from " & TempTable2 & "  a inner join " & AutoShift_N & " b on a.emp_id=b.employee_id and (cdate(a.att_punchrecdate)>=cdate((format(a.att_punchrecdate,'yyyy/MM/dd')  &' '& format(b.time_from,'Short Time')) ) and cdate( a.att_punchrecdate)<=cdate((format(a.att_punchrecdate,'yyyy/MM/dd')  &' '& format(b.time_till,'Short Time')) ) )" _
                                              & " where cdate(a.indate) not in (select cdate(indate) from " & day_shift_punch & " where emp_id=a.emp_id) group by emp_id,indate"
                    objOleDbCmd.ExecuteNonQuery()

                    Dim tempEmpPunchDtlNN As String

                    tempEmpPunchDtlNN = Create_RandomTableName() & "_emppunchdtl_N1"
                    ' Places each night start's max_shift_end time on the day after in_time. An
                    ' in_time of 21:50 with a max_shift_end of 08:00 gives 08:00 next morning, the
                    ' latest punch that can still belong to that night.
                    objOleDbCmd.CommandText = "select cdate((format(dateadd('d',1,b.in_time),'yyyy/MM/dd')  &' '& format(a.max_shift_end,'Short Time')) ) as max_shift_end,b.*,a.shift_status into " & tempEmpPunchDtlNN & " from " & AutoShift_N & " a" _
                                              & " inner join " & tempEmpPunchDtlN & " b on a.employee_id=b.emp_id and (b.in_time>=cdate((format(b.in_time,'yyyy/MM/dd')  &' '& format(a.time_from,'Short Time'))) and b.in_time<=cdate((format(b.in_time,'yyyy/MM/dd')  &' '& format(a.time_till,'Short Time')) ))"
                    objOleDbCmd.ExecuteNonQuery()

                    Dim AutoNightShift As String = Create_RandomTableName() & "_auto_nightshift"
                    ' Collects the punches of auto night shifts. Access applies AND before OR, so
                    ' a punch qualifies in one of two ways: it shares c's Indate and lies in a
                    ' night start window, or it falls on max_shift_end's date no later than
                    ' max_shift_end. Each row keeps c's Indate, which is the night start's date.
                    objOleDbCmd.CommandText = "select distinct a.emp_id,c.Indate,a.att_punchrecdate as in_time,b.master_id,b.shift_status into " & AutoNightShift & " " _
                                             & "from (" & TempTable2 & "   a inner join " & AutoShift_N & "  b on a.emp_id=b.employee_id)" _
                                             & " inner join " & tempEmpPunchDtlNN & " c on b.employee_id=c.emp_id " _
                                             & " where cdate(a.indate)=cdate(c.indate) and (cdate(a.att_punchrecdate)>= cdate((format(a.att_punchrecdate,'yyyy/MM/dd')  &' '& format(b.time_from,'Short Time')) ) and cdate(a.att_punchrecdate)<=cdate((format(a.att_punchrecdate,'yyyy/MM/dd')  &' '& format(b.time_till,'Short Time')) )) or (cdate(a.att_punchrecdate)<=cdate(c.max_shift_end) and format(a.att_punchrecdate,'yyyy/MM/dd')=format(c.max_shift_end,'yyyy/MM/dd') and a.emp_id=c.emp_id) order by a.emp_id "
                    objOleDbCmd.ExecuteNonQuery()


                    Dim tempEmpPunchDtlD As String
                    tempEmpPunchDtlD = Create_RandomTableName() & "_emppunchdtl_D"
                    ' Finds the earliest remaining punch per employee and Indate, after removing
                    ' the punches claimed by auto night shifts.
                    objOleDbCmd.CommandText = "select emp_id,indate,min(att_punchrecdate) as in_time into " & tempEmpPunchDtlD & " from " & TempTable2 & "" _
                                              & " where cdate(att_punchrecdate) not in (select cdate(in_time) from  " & AutoNightShift & " where " & AutoNightShift & ".emp_id=" & TempTable2 & ".emp_id)" _
                                              & " group by emp_id,indate "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim AutoDayShift As String = Create_RandomTableName() & "_auto_dayshift"
                    ' Matches those first punches against every candidate's start window, day or
                    ' night, again leaving out punches already in AutoNightShift.
                    objOleDbCmd.CommandText = "select distinct b.emp_id,b.Indate,b.in_time,a.master_id,a.shift_status into " & AutoDayShift & " " _
                                              & "from " & AutoShift & " a inner join " & tempEmpPunchDtlD & " b on a.employee_id=b.emp_id and (cdate(b.in_time)>=cdate((format(b.in_time,'yyyy/MM/dd') &' '& format(a.time_from,'Short Time')) ) and cdate(b.in_time)<=cdate((format(b.in_time,'yyyy/MM/dd') &' '& format(a.time_till,'Short Time')) ))" _
                                              & " where cdate(b.in_time) not in (select cdate(in_time) from  " & AutoNightShift & " where " & AutoNightShift & ".emp_id=b.emp_id) order by b.emp_id"
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "update " & TempTable2 & " inner join " & AutoNightShift & " on " & AutoNightShift & ".emp_id=" & TempTable2 & ".emp_id and " & AutoNightShift & ".in_time=" & TempTable2 & ".att_punchrecdate   set " & TempTable2 & ".shift_id=" & AutoNightShift & ".master_id," & TempTable2 & ".Indate=" & AutoNightShift & ".Indate "
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "update " & TempTable2 & " inner join " & AutoNightShift & " on " & AutoNightShift & ".emp_id=" & TempTable2 & ".emp_id and " & AutoNightShift & ".Indate=" & TempTable2 & ".Indate   set " & TempTable2 & ".shift_id=" & AutoNightShift & ".master_id"
                    objOleDbCmd.ExecuteNonQuery()

                    ' This runs after the night updates, so where an auto day shift matches the
                    ' same employee and Indate it overwrites them.
                    objOleDbCmd.CommandText = "update " & TempTable2 & " inner join " & AutoDayShift & " on " & AutoDayShift & ".emp_id=" & TempTable2 & ".emp_id and " & AutoDayShift & ".Indate=" & TempTable2 & ".Indate   set " & TempTable2 & ".shift_id=" & AutoDayShift & ".master_id"
                    objOleDbCmd.ExecuteNonQuery()

                    ' A day with an odd punch count gets a synthetic punch built from the maximum
                    ' of each of that day's columns, tagged 'Manual' and 'A'. For example, 09:00,
                    ' 13:00 and 18:00 gain a second 18:00 punch, so the day pairs as 09:00-13:00
                    ' and 18:00-18:00. Its comp_id of 0 is replaced by the next statement.
                    objOleDbCmd.CommandText = "insert into  " & TempTable2 & "  (emp_id,punch_month,Indate,Att_punchrecdate,Dev_id,Punch_RawDate,punch_tag,Aprved_tag,card_number,comp_id,dev_location,apl_userid,Att_Punchdowndate,dev_direction,dev_verify,shift_id,remarks,row_order) select distinct a.Emp_id,max(a.punch_month) as punch_month ,a.Indate, max(a.att_punchrecdate) as att_punchrecdate ,max(a.Dev_id) as Dev_id,max(a.Punch_RawDate) as Punch_RawDate,'Manual' as punch_tag,'A' as Aprved_Tag,max(a.card_number) as card_number,0 as comp_id,max(a.dev_location) as dev_location,max(a.apl_userid) as apl_userid ,max(a.att_punchdowndate) as att_punchdowndate ,max(a.dev_direction) as dev_direction ,max(a.dev_verify) as Dev_verify,max(shift_id) as shift_id,'' as remarks,0 as row_order from  " & TempTable2 & "  a GROUP BY  a.Indate,a.emp_id having COUNT(a.Indate) mod 2=1 ORDER BY max(a.att_punchrecdate) "
                    objOleDbCmd.ExecuteNonQuery()

                    ' Refreshes every punch's comp_id from employees, which also replaces the 0 on
                    ' synthetic punches.
                    objOleDbCmd.CommandText = "update " & TempTable2 & " inner join employees on [employees].[employee_id]=[" & TempTable2 & "].[emp_id] set [" & TempTable2 & "].[comp_id] =[employees].[comp_id]"
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "select * from " & TempTable2 & " order by emp_id, att_punchrecdate"
                    InitializeDataAdapter(objOleDbCmd, "ACCESS")
                    dt_AttData = New DataTable
                    AccessDataAdapter.Fill(dt_AttData)

                    ' Numbers each employee's punches 1, 2, 3 and so on across the whole month in
                    ' time order; the counter does not restart each day. Trace with employee A on
                    ' rows 0-2 and B on rows 3-4: rows 0 and 1 see the same employee next and get
                    ' 1 and 2. Row 2 sees B next, gets 3 and resets the counter. Row 3 gets 1, and
                    ' the last row, 4, gets 2.
                    row_no = 0
                    For i As Integer = 0 To dt_AttData.Rows.Count - 1
                        emp_id = dt_AttData.Rows(i)("emp_id")
                        ' The final row has no next row to compare with, so it takes the next
                        ' number without moving the counter.
                        If i = dt_AttData.Rows.Count - 1 Then
                            dt_AttData.Rows(i)("row_order") = row_no + 1
                        Else
                            If emp_id = dt_AttData.Rows(i + 1)("emp_id") Then
                                row_no = row_no + 1
                                dt_AttData.Rows(i)("row_order") = row_no
                            Else
                                dt_AttData.Rows(i)("row_order") = row_no + 1
                                row_no = 0
                            End If
                        End If
                    Next
                    ' Hands the numbered rows to BlukInsert_Table for TempTable2.
                    BlukInsert_Table(objOleDb, objOleDbCmd, dt_AttData, TempTable2, "ACCESS", "")

                    Dim temp_Punchrec As String
                    temp_Punchrec = Create_RandomTableName() & "_punchrec"
                    ' Keeps punches whose shift exists in shift_master and adds sno, the punch's
                    ' position within its employee's Indate. sno counts the rows whose row_order
                    ' is at or below the punch's own. punch_status starts empty.
                    objOleDbCmd.CommandText = "select *, (select count(*) from  " & TempTable2 & " s where cdate(s.indate)=cdate(BB.indate) and row_order<=a.row_order and emp_id=a.emp_id   ) as sno into " & temp_Punchrec & "  from (select a.*,'' as punch_status from  " & TempTable2 & " a inner join shift_master b on a.shift_id=b.id) as BB" _
                                              & "  order by a.emp_id,a.row_order,a.att_punchrecdate"
                    objOleDbCmd.ExecuteNonQuery()

                    ' In or out follows the parity of the month-wide row_order, not of sno: odd
                    ' rows become 'I' and even rows 'O'.
                    objOleDbCmd.CommandText = "update " & temp_Punchrec & " set punch_status=iif(row_order mod 2=1 ,'I' , 'O' ) "
                    objOleDbCmd.ExecuteNonQuery()

                    ' Rows without an Indate cannot be paired by day, so they are dropped.
                    objOleDbCmd.CommandText = "delete from " & temp_Punchrec & " where indate is null"
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_PunchIn_Out As String
                    temp_PunchIn_Out = Create_RandomTableName() & "_punch_data"


                    ' Pairs each 'I' row with the 'O' row of the same employee and Indate whose
                    ' sno is one higher. Without such a row, out_time repeats the in time, giving
                    ' a zero-length pair. The join to b on the same sno only repeats a's row, and
                    ' distinct collapses the repeats.
                    objOleDbCmd.CommandText = "select distinct  a.emp_id,a.punch_month,a.indate,a.att_punchrecdate as  enter_time,iif(isnull(c.att_punchrecdate),a.att_punchrecdate,c.att_punchrecdate) as  out_time,a.dev_id,a.punch_tag," _
                                             & "a.aprved_tag,a.card_number,a.comp_id,a.dev_location,a.apl_userid,a.att_punchdowndate,a.dev_direction,a.dev_verify,a.punch_rawdate,a.sno,a.row_order,a.shift_id,a.remarks into  " & temp_PunchIn_Out & " from (( " & temp_Punchrec & " a inner join  " & temp_Punchrec & " b on (a.emp_id=b.emp_id and a.indate=b.indate and a.punch_status='I' and a.sno=b.sno)) left  join  " & temp_Punchrec & " c on (a.emp_id=c.emp_id and a.indate=c.indate and c.punch_status='O' and c.sno=(a.sno+1)))  order by a.emp_id,a.indate "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim tempEmpPunch As String
                    tempEmpPunch = Create_RandomTableName() & "_emppunch"

                    ' Produces one row per pair with its length in minutes (09:00 to 13:30 gives
                    ' 270) in both Total_Minute and Total_Min, plus the employee's groups. The
                    ' status columns start as 1005 and 'Full Day'; the leave, weekly-off, holiday
                    ' and absent steps overwrite them.
                    objOleDbCmd.CommandText = "select distinct a.*,DATEDIFF('n',a.enter_time,a.out_time) as Total_Minute,1005 as I_half,1005 as II_half,1005 as Work_status, DATEDIFF('n',a.enter_time,a.out_time) as Total_Min,b.shift_groupid," _
                                              & "b.holiday_group,b.leave_group,1005 as work_id,'Full Day' as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute into " & tempEmpPunch & "  from " & temp_PunchIn_Out & " a inner join  employees b" _
                                              & " on a.emp_id=b.employee_id  order by a.emp_id,enter_time "
                    objOleDbCmd.ExecuteNonQuery()

                    tend_date = DateAdd(DateInterval.Day, -1, tend_date)

                    ' Pairs on any holiday_master date in the window get 1003 in all three status
                    ' columns. The group-specific holiday step later sets work_id as well.
                    objOleDbCmd.CommandText = "update " & tempEmpPunch & " inner join  holiday_master  on (cdate(" & tempEmpPunch & ".Indate)=format(holiday_master.holiday_date,'yyyy/MM/dd') and cdate(holiday_master.holiday_date) between cdate('" & tstart_date & "')  and  cdate('" & tend_date & "') )  " _
                                                & "set work_status=1003,I_half= 1003,II_half= 1003 "
                    objOleDbCmd.ExecuteNonQuery()


                    ' A pair whose out time comes before its in time is discarded.
                    objOleDbCmd.CommandText = "delete from " & tempEmpPunch & " where total_minute<0 "
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "update " & tempEmpPunch & " set total_minute=0 where work_status=1007 "
                    objOleDbCmd.ExecuteNonQuery()

                    ' Clears this month's 'ATT' leave entries for on-roll employees in the real
                    ' emp_leave_entry table. The late-arrival rules later insert entries with the
                    ' same tag, for_month and for_year, so a rerun for the month replaces them
                    ' instead of adding to them.
                    objOleDbCmd.CommandText = "delete emp_leave_entry.*  from emp_leave_entry  inner join " & tempEmployee & "  on (emp_leave_entry.employee_id=" & tempEmployee & ".emp_id and emp_leave_entry.tag_type='ATT' and emp_leave_entry.for_month=month('" & tstart_date & "') and emp_leave_entry.for_year=year('" & tstart_date & "'))"
                    objOleDbCmd.ExecuteNonQuery()


                    Dim temp_Table_Num As String
                    temp_Table_Num = Create_RandomTableName() & "_TempTBNum"
                    ' temp_Table_Num is a one-column number table that Month_Calender fills for
                    ' the current calendar year. Its num values serve below as day offsets from
                    ' leave_from.
                    objOleDbCmd.CommandText = "create table  " & temp_Table_Num & "(num number)"
                    objOleDbCmd.ExecuteNonQuery()
                    Month_Calender(objOleDb, objOleDbCmd, New Date(Now.Year, 1, 1), New Date(Now.Year, 12, 31), temp_Table_Num, "num", "N")

                    Dim temp_DateTable As String
                    temp_DateTable = Create_RandomTableName() & "_DateTable"
                    ' Expands each leave entry of an on-roll employee into one row per day by
                    ' adding num, from 0 up to the days between leave_from and leave_till, to
                    ' leave_from. A leave from day 10 to day 12 joins num 0, 1 and 2 and gives
                    ' days 10, 11 and 12.
                    objOleDbCmd.CommandText = "SELECT a.id, a.employee_id,a.leave_id,a.leave_status, dateadd('d',b.num,a.leave_from) as FromDate ,a.leave_till as ToDate into " & temp_DateTable & "  FROM (emp_leave_entry AS a  inner join " & temp_Table_Num & " b on (b.num between 0 and datediff('d',a.leave_from,a.leave_till))) inner join " & tempEmployee & " c on c.emp_id=a.employee_id "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_Leave As String
                    temp_Leave = Create_RandomTableName() & "_Leave_details"

                    ' Turns each leave day in the window into a day row shaped like tempEmpPunch.
                    ' It has midnight times, zero minutes, leave_id in I_half, II_half and
                    ' work_id, leave_status as day_status, and the employee's default shift.
                    objOleDbCmd.CommandText = "SELECT   a.employee_id,FromDate AS punch_month,FromDate AS enter_time,FromDate AS out_time, 1 as dev_id,'Manual' as punch_tag,'A' as aprved_tag,b.card_no,b.comp_id,'' as dev_location,0 as apl_userid,FromDate AS att_punchdowndate,'IN/OUT' as dev_direction,'' as dev_verify,FromDate AS punch_rowdate,0 as sno,0 as row_order,0 as total_minute," _
                                              & "leave_id as I_half,leave_id as II_half,1005 as work_status,0 as total_min,b.shift_groupid,b.holiday_group,b.leave_group,b.shift_id,leave_id as work_id,leave_status as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute  into  " & temp_Leave & " FROM " & temp_DateTable & " a inner join employees b on a.employee_id=b.employee_id where a.employee_id in (select * from " & tempEmployee & ") and cdate(a.FromDate) between cdate('" & tstart_date & "') and cdate('" & tend_date & "')"
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_Leave_remove As String
                    temp_Leave_remove = Create_RandomTableName() & "_Leave_Remove"
                    ' Sets aside pairs already recorded on a leave day before the leave row
                    ' replaces them.
                    objOleDbCmd.CommandText = "select employee_id,b.punch_month,b.indate,b.enter_time,b.out_time,b.shift_id into " & temp_Leave_remove & " from " & temp_Leave & " a inner join " & tempEmpPunch & " b on a.employee_id=b.emp_id and cdate(format(a.enter_time,'yyyy/MM/dd') ) =cdate(b.Indate)"
                    objOleDbCmd.ExecuteNonQuery()


                    ' Removes those pairs, matching on the employee id and the date joined into
                    ' one string on each side.
                    objOleDbCmd.CommandText = "delete from " & tempEmpPunch & " where cstr(emp_id) &''& cstr(indate) in (select cstr(employee_id) &''& cdate(indate) from " & temp_Leave_remove & ")"
                    objOleDbCmd.ExecuteNonQuery()

                    ' Adds the leave rows. The column lists are explicit because the leave table
                    ' uses card_no and punch_rowdate where tempEmpPunch uses card_number and
                    ' punch_rawdate.
                    objOleDbCmd.CommandText = "insert into  " & tempEmpPunch & "(emp_id,punch_month,enter_time,out_time,dev_id,punch_tag,aprved_tag,card_number,comp_id,dev_location,apl_userid,att_punchdowndate,dev_direction,dev_verify,punch_rawdate,sno,row_order,total_minute,i_half,ii_half,work_status,total_min,shift_groupid,holiday_group,leave_group,shift_id,work_id,day_status,shift_late_minute,shift_early_dep_minute,ot_minute) " _
                                              & "    select  employee_id as emp_id,punch_month,enter_time,out_time,dev_id,punch_tag,aprved_tag,card_no,comp_id,dev_location,apl_userid,att_punchdowndate,dev_direction,dev_verify,punch_rowdate,sno,row_order,total_minute,i_half,ii_half,work_status,total_min,shift_groupid,holiday_group,leave_group,shift_id,work_id,day_status,shift_late_minute,shift_early_dep_minute,ot_minute  " _
                                               & " from " & temp_Leave & " "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_Leave_Remove_A As String
                    temp_Leave_Remove_A = Create_RandomTableName() & "_Leave_Remove_A"
                    ' Collapses the removed pairs to one span per employee and day: earliest in
                    ' time, latest out time, and the shift.
                    objOleDbCmd.CommandText = "select a.employee_id,a.punch_month,a.indate,min(a.enter_time) as enter_time,max(a.out_time) as out_time,a.shift_id into " & temp_Leave_Remove_A & " " _
                                             & " from " & temp_Leave_remove & " a group by a.employee_id,a.punch_month,a.indate,a.shift_id "
                    objOleDbCmd.ExecuteNonQuery()

                    ' A leave row's enter_time is midnight of the leave date, so matching it
                    ' against the span's date gives the leave row the day's real in and out times,
                    ' Indate and shift. A day with both punches and leave therefore keeps its
                    ' worked span.
                    objOleDbCmd.CommandText = "update " & tempEmpPunch & "  inner join " & temp_Leave_Remove_A & " on  " & temp_Leave_Remove_A & ".employee_id=" & tempEmpPunch & ".emp_id and cdate(format(" & temp_Leave_Remove_A & ".enter_time,'yyyy/MM/dd') )=cdate(" & tempEmpPunch & ".enter_time)      " _
                                             & " set " & tempEmpPunch & ".indate=" & temp_Leave_Remove_A & ".indate, " & tempEmpPunch & ".enter_time=" & temp_Leave_Remove_A & ".enter_time, " & tempEmpPunch & ".out_time=" & temp_Leave_Remove_A & ".out_time," _
                                             & "" & tempEmpPunch & ".shift_id=" & temp_Leave_Remove_A & ".shift_id    "

                    objOleDbCmd.ExecuteNonQuery()

                    '******************Weekly Offs ************************************
                    Dim temp_Days As String
                    temp_Days = Create_RandomTableName() & "_tempDays"
                    objOleDbCmd.CommandText = "create table " & temp_Days & "(Days datetime) "
                    objOleDbCmd.ExecuteNonQuery()
                    Month_Calender(objOleDb, objOleDbCmd, tstart_date, DateAdd(DateInterval.Day, 1, tend_date), temp_Days, "Days", "Y")

                    Dim tbl_Weeklyoff As String
                    tbl_Weeklyoff = Create_RandomTableName() & "_Weeklyoff"
                    ' Lists each on-roll employee with the first_weekly_off day name of their
                    ' category.
                    objOleDbCmd.CommandText = "select distinct a.employee_id,a.category_id,b.first_weekly_off into " & tbl_Weeklyoff & " from employees a inner join category_master_tra b on a.category_id=b.id where a.employee_id in (select * from " & tempEmployee & ")"
                    objOleDbCmd.ExecuteNonQuery()

                    Dim tbl_WEEK_DAYS As String
                    tbl_WEEK_DAYS = Create_RandomTableName() & "_Weekly_Days"
                    ' Every calendar day whose Format 'dddd' name equals first_weekly_off becomes
                    ' a 1001 row; with 'Sunday' configured, each Sunday in temp_Days qualifies.
                    ' The comparison is on the weekday name text, so the stored name must match
                    ' the locale's spelling.
                    objOleDbCmd.CommandText = "select distinct b.employee_id, days,format(days,'dddd') as day_name,format(days,'ww') as week_no,1001 as weeklyoff_status into " & tbl_WEEK_DAYS & " from " & temp_Days & " a , " & tbl_Weeklyoff & " b  where  format(days,'dddd') =b.first_weekly_off "
                    objOleDbCmd.ExecuteNonQuery()

                    ' Existing rows on such a day take 1001 in I_half, II_half, work_status and
                    ' work_id.
                    objOleDbCmd.CommandText = "update " & tempEmpPunch & "   inner join " & tbl_WEEK_DAYS & "  on " & tempEmpPunch & ".emp_id=" & tbl_WEEK_DAYS & ".employee_id and cdate(" & tbl_WEEK_DAYS & ".days)= iif(isnull(" & tempEmpPunch & ".Indate), " & tempEmpPunch & ".punch_month,   cdate(" & tempEmpPunch & ".Indate))         set " & tempEmpPunch & ".I_half=" & tbl_WEEK_DAYS & ".weeklyoff_status," & tempEmpPunch & ".II_half=" & tbl_WEEK_DAYS & ".weeklyoff_status," & tempEmpPunch & ".work_status=" & tbl_WEEK_DAYS & ".weeklyoff_status," & tempEmpPunch & ".work_id=" & tbl_WEEK_DAYS & ".weeklyoff_status    where indate is not null "
                    objOleDbCmd.ExecuteNonQuery()

                    ' Adds a 1001 row for each such day in the window where the employee has no
                    ' row yet. A worked day off keeps its punch rows.
                    objOleDbCmd.CommandText = "insert into " & tempEmpPunch & "(emp_id,punch_month,enter_time,out_time,dev_id,punch_tag,aprved_tag,card_number,comp_id,dev_location,apl_userid,att_punchdowndate,dev_direction,dev_verify,punch_rawdate,sno,row_order,total_minute,i_half,ii_half,work_status,total_min,shift_groupid,holiday_group,leave_group,shift_id,work_id,day_status,shift_late_minute,shift_early_dep_minute,ot_minute)  " _
                                              & "SELECT   a.employee_id,days AS punch_month,days AS enter_time,days AS out_time,1 as dev_id,'Manual' as punch_tag,'A' as aprved_tag,b.card_no,b.comp_id,'' as dev_location,0 as apl_userid,days AS att_punchdowndate,'IN/OUT' as dev_direction,'' as dev_verify,days AS punch_rowdate,0 as sno,0 as row_order,0 as total_minute,weeklyoff_status as I_half,weeklyoff_status as II_half,weeklyoff_status as work_status,0 as total_min,b.shift_groupid,b.holiday_group," _
                                              & "b.leave_group,b.shift_id,weeklyoff_status as work_id,'Full Day' as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute  " _
                                              & "FROM  " & tbl_WEEK_DAYS & " a inner join employees b on a.employee_id=b.employee_id where a.employee_id in(select * from " & tempEmployee & ")   " _
                                              & " and cdate(a.days) between cdate('" & tstart_date & "') and cdate('" & tend_date & "')  and  cdate(a.days) not in (select iif(isnull(Indate),'1900-01-01',cdate(Indate)) from " & tempEmpPunch & " where emp_id=a.employee_id and Indate is not null) "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim tbl_Weeklyoff1 As String
                    tbl_Weeklyoff1 = Create_RandomTableName() & "_Weeklyoff1"
                    ' Second weekly off: the category's second_weekly_off day name, with each
                    ' weekday_no and day_status from secondweeklyoff_tra rows whose date_apply
                    ' equals the category's applicable_date.
                    objOleDbCmd.CommandText = "select distinct a.employee_id,a.category_id,b.second_weekly_off,weekday_no,day_status  into " & tbl_Weeklyoff1 & " from (( employees a inner join category_master_tra b on a.category_id=b.id)" _
                                              & " inner join secondweeklyoff_tra c on (c.category_id=b.id and b.applicable_date=c.date_apply)) inner join " & tempEmployee & " d on a.employee_id=d.emp_id "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim tbl_Weeklyoff_A As String
                    tbl_Weeklyoff_A = Create_RandomTableName() & "_Weeklyoff_A"
                    ' Lists each category's second weekly off day name once, so the occurrence
                    ' count below is not multiplied by employees.
                    objOleDbCmd.CommandText = "select distinct category_id,second_weekly_off into " & tbl_Weeklyoff_A & " from " & tbl_Weeklyoff1 & " "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim tbl_Weeklyoff_B As String
                    tbl_Weeklyoff_B = Create_RandomTableName() & "_Weeklyoff_B"
                    ' Numbers each occurrence of a category's second_weekly_off weekday by
                    ' counting same-named days up to its day of the month. It also adds a row for
                    ' the last occurrence with weekday_no 100. Saturdays on days 6, 13, 20 and 27
                    ' get 1 to 4, and day 27 also gets 100, so a configured 100 matches the last
                    ' one in any month.
                    objOleDbCmd.CommandText = "select M.* into " & tbl_Weeklyoff_B & " from (select distinct b.category_id,a.days, " _
                                              & "format(a.days,'dddd') as day_name,(select count(*) from " & tbl_Weeklyoff_A & " x inner join  " & temp_Days & " y on format(y.days,'dddd') =x.second_weekly_off " _
                                              & "  where x.category_id=b.category_id and day(y.days)<=day(a.days) ) as weekday_no   " _
                                              & " from " & temp_Days & " a inner join " & tbl_Weeklyoff_A & " b on  format(a.days,'dddd') =b.second_weekly_off Union select b.category_id,max(a.Days) as days, b.second_weekly_off as day_name,100 as weekday_no from " & temp_Days & " a inner join " & tbl_Weeklyoff_A & " b on  format(a.days,'dddd')=b.second_weekly_off group by b.category_id,b.second_weekly_off) as M "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim tbl_Weeklyoff_C As String
                    tbl_Weeklyoff_C = Create_RandomTableName() & "_Weeklyoff_C"
                    ' Keeps the occurrences whose number matches a configured weekday_no for the
                    ' employee's category.
                    objOleDbCmd.CommandText = "select distinct a.employee_id,b.category_id,a.second_weekly_off,a.weekday_no,a.day_status,b.days into " & tbl_Weeklyoff_C & " from " & tbl_Weeklyoff1 & " a inner join " & tbl_Weeklyoff_B & " b on  a.weekday_no=b.weekday_no and a.category_id=b.category_id "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim tbl_WEEK_DAYS1 As String
                    tbl_WEEK_DAYS1 = Create_RandomTableName() & "_Weekly_Days1"
                    ' Turns those days into 1002 rows that carry the configured day_status.
                    objOleDbCmd.CommandText = "select distinct b.employee_id, a.days, format(a.days,'dddd') as day_name,format(a.days,'ww') as week_no,1002 as weeklyoff_status,day_status into " & tbl_WEEK_DAYS1 & " from " & temp_Days & " a inner join " & tbl_Weeklyoff_C & " b on  a.days=b.days  "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim tbl_WO2_EmpSchedule As String
                    tbl_WO2_EmpSchedule = Create_RandomTableName() & "_WO2_EmpSchedule"
                    ' Takes schedule entries in the window for all employees, with curr_shift_id
                    ' in the status column and 'Full Day' as day_status, in the same column order
                    ' as tbl_WEEK_DAYS1.
                    objOleDbCmd.CommandText = "select employee_id,month_date as days,format(month_date,'dddd') as day_name ,format(month_date,'ww') as week_no,curr_shift_id as weeklyoff_status,'Full Day' as day_status into " & tbl_WO2_EmpSchedule & " from emp_shift_schedule where cdate(month_date) between cdate('" & tstart_date & "') and cdate('" & tend_date & "')"
                    objOleDbCmd.ExecuteNonQuery()

                    ' Any scheduled day replaces the computed second weekly off for that employee
                    ' and day.
                    objOleDbCmd.CommandText = "delete from " & tbl_WEEK_DAYS1 & " where exists (select * from " & tbl_WO2_EmpSchedule & " s where s.employee_id=" & tbl_WEEK_DAYS1 & ".employee_id and s.days=" & tbl_WEEK_DAYS1 & ".days)"
                    objOleDbCmd.ExecuteNonQuery()

                    ' Puts back scheduled days whose code is 1002. The insert has no column list,
                    ' so it relies on the matching column order of the two tables.
                    objOleDbCmd.CommandText = "insert into " & tbl_WEEK_DAYS1 & " select * from " & tbl_WO2_EmpSchedule & " where weeklyoff_status=1002"
                    objOleDbCmd.ExecuteNonQuery()

                    ' Existing rows on a second-off day take 1002 and its day_status.
                    objOleDbCmd.CommandText = "update " & tempEmpPunch & "  inner join  " & tbl_WEEK_DAYS1 & " on   " & tempEmpPunch & ".emp_id=" & tbl_WEEK_DAYS1 & ".employee_id and  cdate(" & tbl_WEEK_DAYS1 & ".days)= iif(isnull(" & tempEmpPunch & ".Indate), " & tempEmpPunch & ".punch_month,   cdate(" & tempEmpPunch & ".Indate))      set I_half=" & tbl_WEEK_DAYS1 & ".weeklyoff_status,II_half=" & tbl_WEEK_DAYS1 & ".weeklyoff_status,work_status=" & tbl_WEEK_DAYS1 & ".weeklyoff_status,work_id=" & tbl_WEEK_DAYS1 & ".weeklyoff_status," & tempEmpPunch & ".day_status=" & tbl_WEEK_DAYS1 & ".day_status  where indate is not null "
                    objOleDbCmd.ExecuteNonQuery()

                    ' Adds 1002 rows for second-off days in the window where the employee has no
                    ' row yet.
                    objOleDbCmd.CommandText = "insert into " & tempEmpPunch & "(emp_id,punch_month,enter_time,out_time,dev_id,punch_tag,aprved_tag,card_number,comp_id,dev_location," _
                                              & "apl_userid,att_punchdowndate,dev_direction,dev_verify,punch_rawdate,sno,row_order,total_minute,i_half,ii_half,work_status,total_min," _
                                              & "shift_groupid,holiday_group,leave_group,shift_id,work_id,day_status,shift_late_minute,shift_early_dep_minute,ot_minute) " _
                                              & "     SELECT  a.employee_id,days AS punch_month,days AS enter_time,days AS out_time,1 as dev_id,'Manual' as punch_tag,'A' as aprved_tag,b.card_no,b.comp_id,'' as dev_location,0 as apl_userid," _
                                               & "days AS att_punchdowndate,'IN/OUT' as dev_direction,'' as dev_verify,days AS punch_rowdate,0 as sno,0 as row_order,0 as total_minute,weeklyoff_status as I_half," _
                                              & "weeklyoff_status as II_half,weeklyoff_status as work_status,0 as total_min,b.shift_groupid,b.holiday_group,b.leave_group,b.shift_id,weeklyoff_status as work_id," _
                                              & " day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute  " _
                                              & " FROM  " & tbl_WEEK_DAYS1 & " a inner join employees b on a.employee_id=b.employee_id where a.employee_id in (select * from " & tempEmployee & ") " _
                                              & " and cdate(a.days) between cdate('" & tstart_date & "') and cdate('" & tend_date & "') " _
                                              & " and cdate(a.days) not in (select R.indate from(select iif(isnull(indate),'1900-01-01', cdate(Indate)) as indate,emp_id from " & tempEmpPunch & " where Indate is not null) as R " _
                                              & " where R.emp_id=a.employee_id)"
                    objOleDbCmd.ExecuteNonQuery()

                    '************************************ Holiday Calculation **************************************
                    Dim tbl_Holiday As String
                    tbl_Holiday = Create_RandomTableName() & "_Holiday"
                    ' Lists holiday dates per on-roll employee through the employee's holiday
                    ' group.
                    objOleDbCmd.CommandText = "select a.holiday_date as holidayDate,b.id as holidaygrp,c.employee_id into " & tbl_Holiday & "  from (( holiday_master a inner join holidaygroup_master b on a.id=b.holiday_id ) inner join employees c on c.holiday_group=b.id ) inner join " & tempEmployee & " d on c.employee_id=d.emp_id"
                    objOleDbCmd.ExecuteNonQuery()

                    ' This runs after the weekly-off steps, so a row on a group holiday ends with
                    ' 1003 even where a weekly-off code had been set.
                    objOleDbCmd.CommandText = "update  " & tempEmpPunch & " inner join " & tbl_Holiday & "  on " & tempEmpPunch & ".emp_id=" & tbl_Holiday & ".employee_id and cdate(" & tbl_Holiday & ".holidayDate)=cdate(" & tempEmpPunch & ".Indate) set  I_half=1003,II_half=1003,work_status=1003,work_id=1003  where indate is not null "
                    objOleDbCmd.ExecuteNonQuery()


                    ' Adds 1003 rows for group holidays in the window where the employee has no
                    ' row.
                    objOleDbCmd.CommandText = "insert into  " & tempEmpPunch & "(emp_id,punch_month,enter_time,out_time,dev_id,punch_tag,aprved_tag,card_number,comp_id,dev_location," _
                                              & "apl_userid,att_punchdowndate,dev_direction,dev_verify,punch_rawdate,sno,row_order,total_minute,i_half,ii_half,work_status,total_min," _
                                              & "shift_groupid,holiday_group,leave_group,shift_id,work_id,day_status,shift_late_minute,shift_early_dep_minute,ot_minute) " _
                                              & "SELECT   a.employee_id,holidayDate AS punch_month,holidayDate AS enter_time,holidayDate AS out_time,1 as dev_id,'Manual' as punch_tag,'A' as aprved_tag,b.card_no,b.comp_id," _
                                              & "'' as dev_location,0 as apl_userid,holidayDate AS att_punchdowndate,'IN/OUT' as dev_direction,'' as dev_verify,holidayDate AS punch_rowdate,0 as sno,0 as row_order,0 as total_minute," _
                                              & "1003 as I_half,1003 as II_half,1003 as work_status,0 as total_min,b.shift_groupid,b.holiday_group,b.leave_group,b.shift_id," _
                                              & "1003 as work_id, 'Full Day' as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute  " _
                                              & "FROM    " & tbl_Holiday & " a inner join employees b on a.employee_id=b.employee_id and a.holidaygrp=b.holiday_group where a.employee_id in (select * from " & tempEmployee & ") " _
                                              & "  and cdate(a.holidayDate) between  cdate('" & tstart_date & "') and cdate('" & tend_date & "')  and cdate(a.holidayDate) not in (select R.indate from(select cdate(Indate) as indate,emp_id from " & tempEmpPunch & " where Indate is not null) as R " _
                                              & " where R.emp_id=a.employee_id)"
                    objOleDbCmd.ExecuteNonQuery()

                    '**************************Absent Calculation *****************
                    objOleDbCmd.CommandText = "insert into  " & tempEmpPunch & "(emp_id,punch_month,enter_time,out_time,dev_id,punch_tag,aprved_tag,card_number,comp_id,dev_location," _
                                              & "apl_userid,att_punchdowndate,dev_direction,dev_verify,punch_rawdate,sno,row_order,total_minute,i_half,ii_half,work_status,total_min," _
                                              & "shift_groupid,holiday_group,leave_group,shift_id,work_id,day_status,shift_late_minute,shift_early_dep_minute,ot_minute)  " _
                                              & "          select  M.emp_id, M.punch_month, M.enter_time, M.out_time,M.dev_id,M.punch_tag,M.aprved_tag,M.card_number,M.comp_id,M.dev_location,M.apl_userid," _
                                              & " M.att_punchdowndate,M.dev_direction,M.dev_verify, M.punch_rawdate,M.sno,M.row_order,M.total_minute," _
                                              & " 1004 as i_half,1004 as ii_half,1004 as work_status,0 as tot_min,M.shift_groupid,M.holiday_group,M.leave_group," _
                                              & "  iif(format(M.enter_time,'yyyy/MM/dd')=format(c.month_date,'yyyy/MM/dd') , c.curr_shift_id , d.shift_id ) as shift_id,1004 as work_id,'Full Day' as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute  " _
                                              & "from (( select distinct b.emp_id, a.days as punch_month, a.days as enter_time, a.days as out_time,b.dev_id,'Manual' as punch_tag,'A' as aprved_tag,b.card_number,b.comp_id,'' as dev_location,0 as apl_userid," _
                                              & " a.days as att_punchdowndate,'' as dev_direction,'' as dev_verify, a.days as punch_rawdate,0 as sno,0 as row_order,0 as total_minute, 1004 as i_half,1004 as ii_half,1004 as work_status,0 as tot_min,b.shift_groupid,b.holiday_group,b.leave_group, 1004 as work_id,'Full Day' as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute  " _
                                              & " from " & temp_Days & " a ,  " & tempEmpPunch & " b " _
                                              & "              where cdate(format(a.days,'yyyy/MM/dd')) " _
                                              & "              not in   (select  iif(indate is null , cdate(format(enter_time,'yyyy/MM/dd')) , cdate(indate) )  from  " & tempEmpPunch & " where emp_id=b.emp_id) and a.days between cdate('" & tstart_date & "') and cdate('" & tend_date & "') order by emp_id,days ) as M " _
                                              & " left  join emp_shift_schedule c on (format(M.enter_time,'d')=format(c.month_date,'d') and M.emp_id=c.employee_id))   left  join employees d on M.emp_id=d.employee_id"
                    objOleDbCmd.ExecuteNonQuery()

                    ' A schedule entry with a code above 1000 on the row's date replaces work_id
                    ' with that code.
                    objOleDbCmd.CommandText = "update " & tempEmpPunch & "   inner join emp_shift_schedule on  (emp_shift_schedule.employee_id=" & tempEmpPunch & ".emp_id and format(emp_shift_schedule.month_date,'yyyy/MM/dd')=format(" & tempEmpPunch & ".enter_time,'yyyy/MM/dd') and emp_shift_schedule.curr_shift_id>1000)  set work_id= emp_shift_schedule.curr_shift_id"
                    objOleDbCmd.ExecuteNonQuery()

                    ' Days after a real left_date, or before a real join_date, get work_id 1007;
                    ' the 1900-01-01 value is ignored. Other rows keep work_id through switch's
                    ' final true branch. Because this runs late, it overrides every earlier code.
                    objOleDbCmd.CommandText = "update " & tempEmpPunch & "   inner join employees on " & tempEmpPunch & ".emp_id=employees.employee_id set work_id=switch(cdate(format(" & tempEmpPunch & ".enter_time,'yyyy/MM/dd') )>cdate(format(employees.left_date,'yyyy/MM/dd') ) and (cdate(employees.left_date) <> cdate('1900-01-01'))  , 1007 ," _
                                               & "cdate(format(" & tempEmpPunch & ".enter_time,'yyyy/MM/dd'))< cdate(format(employees.join_date,'yyyy/MM/dd')) and (cdate(employees.join_date) <> cdate('1900-01-01')) , 1007 ,true, work_id)  "
                    objOleDbCmd.ExecuteNonQuery()

                    ' Sets punch_month to the first of its month by building 'month/01/year' text
                    ' and converting it with cdate, which has to read that text as month first.
                    objOleDbCmd.CommandText = "update " & tempEmpPunch & "  set punch_month=cdate(cstr(month(punch_month)) & '/01' & '/' + cstr(year(punch_month)))   "
                    objOleDbCmd.ExecuteNonQuery()

                    ' Refreshes comp_id on every row, including rows built from the employee
                    ' record.
                    objOleDbCmd.CommandText = "update " & tempEmpPunch & " inner join employees  on employees.employee_id=" & tempEmpPunch & ".emp_id set " & tempEmpPunch & ".comp_id=employees.comp_id  "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim tempDailyPunchRec As String

                    tempDailyPunchRec = Create_RandomTableName() & "_Daily_att"
                    ' Builds daily records for day shifts with work_id 1005: one row per employee,
                    ' card and Indate. Each row has the first in time, the last out time, summed
                    ' minutes and the highest value of each code column. Break, late, early and
                    ' overtime columns start at 0 for the rule steps.
                    objOleDbCmd.CommandText = "select distinct cdate(max(a.indate)) as Att_month,a.emp_id,a.card_number , min(a.enter_time) as enter_time, max(a.out_time) as out_time, sum(a.total_min) as tot_min ,max(a.dev_id) as dev_id,max(a.punch_tag) as punch_tag,max(a.aprved_tag) as aprved_tag,max(a.apl_userid) as apl_userid ,max(a.comp_id) as comp_id," _
                                              & "max(a.work_status) as work_status,'N' as continu_work,max(a.shift_groupid) as shift_groupid,  max(a.shift_id) as shift_id,0 as break_minute, sum(a.ot_minute) as ot_minute, max(a.shift_late_minute) as shift_late_minute ,max(a.shift_early_dep_minute) as early_dep_minute ,'NO' as apply_short_leave,'' as Remarks,max(a.work_id) as work_id,max(a.day_status) as day_status   into  " & tempDailyPunchRec & " from " & tempEmpPunch & " a inner join shift_master b on (a.shift_id=b.id and b.shift_status='D' and work_id=1005)  group by a.emp_id,a.card_number, a.indate "
                    objOleDbCmd.ExecuteNonQuery()
                    ' Rows built without an Indate get one from enter_time's date, so the night
                    ' and absent grouping below can match them by day.
                    objOleDbCmd.CommandText = "update " & tempEmpPunch & " set indate=format(enter_time,'Short Date') where indate is null"
                    objOleDbCmd.ExecuteNonQuery()

                    Dim tempDailyPunchRec_N As String

                    tempDailyPunchRec_N = Create_RandomTableName() & "_Daily_att_Night"
                    ' Does the same aggregation for night shifts with work_id 1005. Its column
                    ' order matches tempDailyPunchRec, so it can be appended without a column
                    ' list.
                    objOleDbCmd.CommandText = "select distinct cdate(max(a.indate)) as Att_month,a.emp_id,a.card_number, min(a.enter_time) as enter_time, max(a.out_time) as out_time, sum(a.total_min) as tot_min ,max(a.dev_id) as dev_id,max(a.punch_tag) as punch_tag,max(a.aprved_tag) as aprved_tag,max(a.apl_userid) as apl_userid ,max(a.comp_id) as comp_id," _
                                              & "max(a.work_status) as work_status,'N' as continu_work,max(a.shift_groupid) as shift_groupid, max(a.shift_id) as shift_id,0 as break_minute, sum(a.ot_minute) as ot_minute, max(a.shift_late_minute) as shift_late_minute ,max(a.shift_early_dep_minute) as early_dep_minute ,'NO' as apply_short_leave,'' as Remarks,max(a.work_id) as work_id,max(a.day_status) as day_status  into " & tempDailyPunchRec_N & "" _
                                              & " from " & tempEmpPunch & " a inner join shift_master b on (a.shift_id=b.id  and b.shift_status='N' and work_id=1005)  group by a.emp_id,a.card_number,a.indate"
                    objOleDbCmd.ExecuteNonQuery()

                    Dim tempepDailyPunchRec_All As String
                    tempepDailyPunchRec_All = Create_RandomTableName() & "_cross2"
                    ' Crosses every calendar day with every tempEmpPunch row to get a 1004
                    ' candidate for each employee and day, with Indate as Short Date text.
                    objOleDbCmd.CommandText = "select distinct b.emp_id, b.punch_month,format(a.days,'Short Date') as indate, a.days as enter_time, a.days as out_time,b.dev_id,'Manual' as punch_tag,'A' as aprved_tag,b.card_number,b.comp_id,'' as dev_location,0 as apl_userid," _
                      & " a.days as att_punchdowndate,'' as dev_direction,'' as dev_verify, a.days as punch_rawdate,0 as sno,0 as row_order,0 as total_minute,1004 as i_half,1004 as ii_half,1004 as work_status,0 as total_min,b.shift_groupid,b.holiday_group,b.leave_group,b.shift_id,1004 as work_id,'Full Day' as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute into " & tempepDailyPunchRec_All & "  from " & temp_Days & " a, " & tempEmpPunch & " b "


                    objOleDbCmd.ExecuteNonQuery()

                    ' Adds candidates only where the employee has no row on that day. The select *
                    ' relies on the candidate table's columns being in the same order as the
                    ' listed insert columns.
                    objOleDbCmd.CommandText = "insert into  " & tempEmpPunch & "(emp_id,punch_month,indate,enter_time,out_time,dev_id,punch_tag,aprved_tag,card_number,comp_id,dev_location," _
                                              & "apl_userid,att_punchdowndate,dev_direction,dev_verify,punch_rawdate,sno,row_order,total_minute,i_half,ii_half,work_status,total_min," _
                                              & "shift_groupid,holiday_group,leave_group,shift_id,work_id,day_status,shift_late_minute,shift_early_dep_minute,ot_minute) " _
                                              & "    select * from " & tempepDailyPunchRec_All & " a where not exists (select b.* from " & tempEmpPunch & " b where  cdate(a.indate)=cdate(b.indate) and a.emp_id=b.emp_id)"


                    objOleDbCmd.ExecuteNonQuery()

                    Dim tempepDailyPunchRec_all1 As String
                    tempepDailyPunchRec_all1 = Create_RandomTableName() & "_Daily_att_absent"

                    ' Aggregates all rows whose work_id is not 1005. The join lets rows with
                    ' shift_id 1001 or 1002 through against every shift_master row. The grouping
                    ' then collapses those repeats to one row per employee, card and Indate.
                    objOleDbCmd.CommandText = "select distinct cdate(max(a.indate)) as Att_month,a.emp_id,a.card_number, min(a.enter_time) as enter_time, max(a.out_time) as out_time, sum(a.total_min) as tot_min ,max(a.dev_id) as dev_id,max(a.punch_tag) as punch_tag,max(a.aprved_tag) as aprved_tag,max(a.apl_userid) as apl_userid ,max(a.comp_id) as comp_id," _
                                              & "max(a.work_status) as work_status,'N' as continu_work,max(a.shift_groupid) as shift_groupid, max(a.shift_id) as shift_id,0 as break_minute, sum(a.ot_minute) as ot_minute, max(a.shift_late_minute) as shift_late_minute ,max(a.shift_early_dep_minute) as early_dep_minute ,'NO' as apply_short_leave,'' as Remarks,max(a.work_id) as work_id,max(a.day_status) as day_status  into " & tempepDailyPunchRec_all1 & "" _
                                              & " from " & tempEmpPunch & " a inner join shift_master b on ((a.shift_id=b.id or a.shift_id=1001 or a.shift_id=1002)  and a.work_id<>1005 )  group by a.emp_id,a.card_number,a.indate"
                    objOleDbCmd.ExecuteNonQuery()

                    ' Appends without a column list, relying on all three daily tables having been
                    ' built from the same select list.
                    objOleDbCmd.CommandText = "insert into " & tempDailyPunchRec & " select * from " & tempepDailyPunchRec_all1 & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "insert into " & tempDailyPunchRec & " select * from " & tempDailyPunchRec_N & ""
                    objOleDbCmd.ExecuteNonQuery()

                    ' tot_min becomes the span from first in to last out, replacing the sum of
                    ' pair minutes, so gaps between pairs count until the break steps subtract
                    ' them. For example, pairs 09:00-13:00 and 14:00-18:00 summed to 480; the span
                    ' gives 540.
                    objOleDbCmd.CommandText = "update " & tempDailyPunchRec & " set  tot_min=datediff('n',enter_time,out_time)"
                    objOleDbCmd.ExecuteNonQuery()
                    '**************************For Rule 3 ************************************
                    Dim temp_absent_before As String
                    temp_absent_before = Create_RandomTableName() & "_absent_before"
                    ' For employees with rule 3 applied, finds 1001 or 1002 days that follow a day
                    ' whose work_id is not 1003, 1005, 1006 or 1007.
                    objOleDbCmd.CommandText = "select distinct b.* into " & temp_absent_before & "  from (((" & tempDailyPunchRec & "  a inner join " & tempDailyPunchRec & " b on (a.emp_id=b.emp_id and b.work_id in (1001,1002))) inner join employees c on b.emp_id=c.employee_id) inner join category_master_tra d on (c.category_id=d.id and d.rule_id=3 and d.applied=1 )) where  cdate(format(b.enter_time,'Short Date'))=dateadd('d',1,cdate(format(a.enter_time,'Short Date')) ) and a.work_id not in (1003,1005,1006,1007)"
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_absent_after As String
                    temp_absent_after = Create_RandomTableName() & "_absent_after"
                    ' Does the same for off days that come before such a day.
                    objOleDbCmd.CommandText = "select distinct b.* into " & temp_absent_after & "  from (((" & tempDailyPunchRec & "  a inner join " & tempDailyPunchRec & " b on (a.emp_id=b.emp_id and b.work_id in (1001,1002))) inner join employees c on b.emp_id=c.employee_id) inner join category_master_tra d on (c.category_id=d.id and d.rule_id=3 and d.applied=1 )) where  cdate(format(b.enter_time,'Short Date'))=dateadd('d',-1,cdate(format(a.enter_time,'Short Date')) ) and a.work_id not in (1003,1005,1006,1007)"
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_Rule_3 As String
                    temp_Rule_3 = Create_RandomTableName() & "_Rule_3"
                    ' An off day found in both lists has a qualifying neighbour on each side. For
                    ' example, 1004 on day 9, 1001 on day 10 and 1004 on day 11 put day 10 in both
                    ' lists, and the next update makes it 1004.
                    objOleDbCmd.CommandText = "select a.* into " & temp_Rule_3 & " from " & temp_absent_before & " a inner join " & temp_absent_after & " b on a.att_month=b.att_month and a.emp_id=b.emp_id  "
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "update " & tempDailyPunchRec & " inner join  " & temp_Rule_3 & "  on (" & temp_Rule_3 & ".emp_id=" & tempDailyPunchRec & ".emp_id and " & temp_Rule_3 & ".enter_time=" & tempDailyPunchRec & ".enter_time) set " & tempDailyPunchRec & ".work_id=1004  "
                    objOleDbCmd.ExecuteNonQuery()

                    '**********************For Rule 21 *****************************************
                    Dim temp_absent_before_H As String
                    temp_absent_before_H = Create_RandomTableName() & "_absent_before_H"
                    ' Rule 21 repeats the rule 3 steps for 1003 days, with neighbours whose
                    ' work_id is not 1001, 1002, 1005, 1006 or 1007.
                    objOleDbCmd.CommandText = "select distinct b.* into " & temp_absent_before_H & "  from (((" & tempDailyPunchRec & "  a inner join " & tempDailyPunchRec & " b on (a.emp_id=b.emp_id and b.work_id =1003)) inner join employees c on b.emp_id=c.employee_id) inner join category_master_tra d on (c.category_id=d.id and d.rule_id=21 and d.applied=1 )) where  cdate(format(b.enter_time,'Short Date'))=dateadd('d',1,cdate(format(a.enter_time,'Short Date')) ) and a.work_id not in (1001,1002,1005,1006,1007)"
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_absent_after_H As String
                    temp_absent_after_H = Create_RandomTableName() & "_absent_after_H"
                    objOleDbCmd.CommandText = "select distinct b.* into " & temp_absent_after_H & "  from (((" & tempDailyPunchRec & "  a inner join " & tempDailyPunchRec & " b on (a.emp_id=b.emp_id and b.work_id =1003)) inner join employees c on b.emp_id=c.employee_id) inner join category_master_tra d on (c.category_id=d.id and d.rule_id=21 and d.applied=1 )) where  cdate(format(b.enter_time,'Short Date'))=dateadd('d',-1,cdate(format(a.enter_time,'Short Date')) ) and a.work_id not in (1001,1002,1005,1006,1007)"
                    objOleDbCmd.ExecuteNonQuery()


                    Dim temp_Rule_21 As String
                    temp_Rule_21 = Create_RandomTableName() & "_Rule_21"
                    objOleDbCmd.CommandText = "select a.* into " & temp_Rule_21 & " from " & temp_absent_before_H & " a inner join " & temp_absent_after_H & " b on a.att_month=b.att_month and a.emp_id=b.emp_id"
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "update " & tempDailyPunchRec & "  inner join " & temp_Rule_21 & "  on " & temp_Rule_21 & ".emp_id=" & tempDailyPunchRec & ".emp_id and " & temp_Rule_21 & ".enter_time=" & tempDailyPunchRec & ".enter_time  set " & tempDailyPunchRec & ".work_id=1004  "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim tbl_PUNCH_BREAK As String
                    tbl_PUNCH_BREAK = Create_RandomTableName() & "_punch_break"
                    ' Lists each TempTable2 punch with its day number from Format 'd' and its sno,
                    ' the punch's position among the employee's punches on that Indate.
                    objOleDbCmd.CommandText = "select distinct punch_month,emp_id,att_punchrecdate, format(cdate(indate),'d') as Day_No,(select count(*) from " & TempTable2 & "  where emp_id=a.emp_id and indate=a.indate  and att_punchrecdate<=a.att_punchrecdate) as sno ,shift_id into " & tbl_PUNCH_BREAK & " from  " & TempTable2 & " a order by emp_id,att_punchrecdate "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_Rule_7 As String
                    temp_Rule_7 = Create_RandomTableName() & "_Rule_7"
                    ' For rule 7 employees, pairs each even-position punch with the next punch on
                    ' the same day number when that punch is odd and not the first. Each such pair
                    ' is a break gap. Punches 1 at 09:00, 2 at 13:00, 3 at 13:45 and 4 at 18:00
                    ' give one gap, 13:00 to 13:45.
                    objOleDbCmd.CommandText = "select distinct a.punch_month,a.emp_id,a.Day_No,a.att_punchrecdate as outtime,b.att_punchrecdate as intime,a.shift_id into " & temp_Rule_7 & " from (( " & tbl_PUNCH_BREAK & " a inner join " & tbl_PUNCH_BREAK & " b on (a.emp_id=b.emp_id and a.Day_No=b.Day_No and a.sno mod 2=0 and b.sno mod 2=1 and b.sno>1 and a.sno+1=b.sno)) inner join employees c on b.emp_id=c.employee_id ) inner join category_master_tra d on (c.category_id=d.id and d.rule_id=7 and d.applied=1)  "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_breakpunch As String
                    temp_breakpunch = Create_RandomTableName() & "_breakpunch"
                    ' Numbers the gaps per employee and day and stores their length; 13:00 to
                    ' 13:45 gives tot_min 45. final_min starts at 0.
                    objOleDbCmd.CommandText = "select (select count(*) from " & temp_Rule_7 & "  where emp_id=a.emp_id and outtime<=a.outtime and day_no=a.day_no) as sno,*,DATEDIFF('n',outtime,intime) as tot_min,0 as final_min into " & temp_breakpunch & "  from  " & temp_Rule_7 & " a "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_breakshift_A As String
                    temp_breakshift_A = Create_RandomTableName() & "_breakshift_A"
                    ' Takes scheduled breaks from shiftbreak_dtl for each daily record's shift,
                    ' for rule 20 employees, placed on att_month's date. On a night shift, a break
                    ' whose time text sorts before the shift start text goes on the next day, so a
                    ' 02:00 break in a 22:00 shift lands on the following morning.
                    objOleDbCmd.CommandText = "select distinct att.emp_id,a.sno,a.shift_id,day(att.att_month) as day_no,a.name,a.total_minute,a.applicable_month," _
                                             & "iif((e.shift_status='N' and (format(a.start_time,'Short Time')<format(e.shift_start,'Short Time') ))," _
                                             & "cdate((format(dateadd('d',1,att.att_month),'Short Date') &' '& format(a.start_time,'Short Time'))),cdate((format(att.att_month,'Short Date') &' '& format(a.start_time,'Short Time')))  ) as start_time," _
                                             & "iif((e.shift_status='N' and (format(a.start_time,'Short Time')<format(e.shift_start,'Short Time') ))," _
                                             & " cdate((format(dateadd('d',1,att.att_month),'Short Date') &' '& format(a.end_time,'Short Time'))),cdate((format(att.att_month,'Short Date') &' '& format(a.end_time,'Short Time'))) ) as end_time  into " & temp_breakshift_A & "" _
                                             & " from (((shiftbreak_dtl a inner join " & tempDailyPunchRec & " att on a.shift_id=att.shift_id )" _
                                             & " inner join shift_master e on a.shift_id=e.id)" _
                                             & " inner join employees c on att.emp_id=c.employee_id) inner join category_master_tra d on (c.category_id=d.id and d.rule_id=20 and d.applied=1)"
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_breakshift As String
                    temp_breakshift = Create_RandomTableName() & "_breakshift"
                    ' Finds the part of each scheduled break inside the worked span. The join
                    ' keeps breaks whose start or end lies strictly inside the span. switch then
                    ' takes break start to out time when work ends first, in time to break end
                    ' when work starts during the break, and the whole break when the span covers
                    ' it. A span of 09:00 to 13:15 with a break from 13:00 to 13:30 gives 15.
                    objOleDbCmd.CommandText = "select a.emp_id,a.sno,a.shift_id,a.day_no,a.name,a.total_minute as brk_min,a.applicable_month,a.start_time,a.end_time,b.enter_time,b.out_time," _
                                               & "switch (b.out_time<a.end_time,datediff('n',a.start_time,b.out_time), b.enter_time>a.start_time,datediff('n',b.enter_time,a.end_time), (b.enter_time<a.start_time and b.out_time>a.end_time),a.total_minute)" _
                                               & " as total_minute into " & temp_breakshift & "" _
                                               & " from " & temp_breakshift_A & "  a inner join " & tempDailyPunchRec & " b on a.emp_id=b.emp_id and a.day_no=day(b.att_month) and ((a.start_time>b.enter_time and a.start_time<b.out_time) or (a.end_time>b.enter_time and a.end_time<b.out_time))"
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_outtime As String
                    temp_outtime = Create_RandomTableName() & "_outtime"
                    ' Finds punched gaps whose out punch falls inside a scheduled break window.
                    objOleDbCmd.CommandText = "select distinct a.*,b.sno as shift_sno,b.start_time,b.end_time into " & temp_outtime & " from " & temp_breakpunch & " a inner join " & temp_breakshift & " b on (a.shift_id=b.shift_id and clng(a.day_no)=clng(b.day_no)) where cdate(a.outtime)>=cdate(b.start_time) and cdate(a.outtime)<=cdate(b.end_time) "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_outtime_final As String
                    temp_outtime_final = Create_RandomTableName() & "_outtime_final"
                    ' f_min is the minutes from that out punch to the scheduled break's end. Gaps
                    ' and scheduled breaks are paired by their sno numbers.
                    objOleDbCmd.CommandText = "select distinct a.*,DATEDIFF('n', a.outtime,b.end_time) as f_min into " & temp_outtime_final & "" _
                                              & " from (" & temp_breakpunch & " a inner join " & temp_breakshift & " b on (a.shift_id=b.shift_id  and a.emp_id=b.emp_id and clng(a.Day_No)=clng(b.Day_No) and a.sno=b.sno) )" _
                                              & " inner join " & temp_outtime & " c on (b.shift_id=c.shift_id and b.emp_id=c.emp_id  and b.sno=c.shift_sno  and clng(b.Day_No)=clng(c.Day_No) ) "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_intime As String
                    temp_intime = Create_RandomTableName() & "_intime"
                    ' Finds gaps whose return punch falls inside a scheduled break window.
                    objOleDbCmd.CommandText = "select distinct a.*,b.sno as shift_sno,b.start_time,b.end_time  into " & temp_intime & "" _
                                              & " from " & temp_breakpunch & " a inner join " & temp_breakshift & " b on (a.shift_id=b.shift_id and clng(a.day_no)=clng(b.day_no)) where cdate(a.intime)>=cdate(b.start_time) and cdate(a.intime)<=cdate(b.end_time) "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_intime_final As String
                    temp_intime_final = Create_RandomTableName() & "_intime_final"
                    ' Here f_min runs from the scheduled break's start to the return punch.
                    objOleDbCmd.CommandText = "select distinct a.*,DATEDIFF('n', b.start_time,a.intime) as f_min into " & temp_intime_final & "" _
                                              & " from ( " & temp_breakpunch & " a inner join " & temp_breakshift & " b on (a.shift_id=b.shift_id and a.emp_id=b.emp_id and clng(a.Day_No)=clng(b.Day_No) and a.sno=b.sno))" _
                                              & " inner join " & temp_intime & " c on (b.shift_id=c.shift_id and b.emp_id=c.emp_id  and b.sno=c.shift_sno   and clng(b.Day_No)=clng(c.Day_No)) "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_commontime As String
                    temp_commontime = Create_RandomTableName() & "_commontime"
                    ' The union brings both overlap sets together and also drops identical rows.
                    objOleDbCmd.CommandText = "select M.* into " & temp_commontime & " from(select *  from " & temp_outtime_final & " union select * from " & temp_intime_final & ") as M  "
                    objOleDbCmd.ExecuteNonQuery()

                    ' final_min is the gap less its overlap with the scheduled break, or 0 when
                    ' that difference is null. A gap from 13:00 to 13:45 against a 13:00 to 13:30
                    ' break has f_min 30, leaving 15 extra minutes.
                    objOleDbCmd.CommandText = "update " & temp_breakpunch & "  inner join " & temp_commontime & "  on " & temp_breakpunch & ".emp_id=" & temp_commontime & ".emp_id and " & temp_breakpunch & ".Day_No=" & temp_commontime & ".Day_No and " & temp_breakpunch & ".sno=" & temp_commontime & ".sno set " & temp_breakpunch & ".final_min=iif(isnull((" & temp_breakpunch & ".tot_min-" & temp_commontime & ".f_min)),0,(" & temp_breakpunch & ".tot_min-" & temp_commontime & ".f_min)) "
                    objOleDbCmd.ExecuteNonQuery()

                    ' A final_min of 0 is replaced by the full gap, whether the 0 came from no
                    ' overlap or from an overlap equal to the whole gap.
                    objOleDbCmd.CommandText = "update " & temp_breakpunch & "  set final_min=tot_min where final_min=0 "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_Rule_7_20 As String
                    temp_Rule_7_20 = Create_RandomTableName() & "_Rule_7_20"
                    ' Totals punched break minutes per employee, day and shift.
                    objOleDbCmd.CommandText = "select emp_id,day_no,shift_id,SUM(final_min) as tot_break into " & temp_Rule_7_20 & " from " & temp_breakpunch & " group by emp_id,day_no,shift_id  "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_Rule_20 As String
                    temp_Rule_20 = Create_RandomTableName() & "_Rule_20"
                    ' Totals scheduled break minutes per employee, shift and day.
                    objOleDbCmd.CommandText = "select emp_id,shift_id,day_no,SUM(total_minute) as tot_break into " & temp_Rule_20 & " from " & temp_breakshift & " group by emp_id,shift_id,day_no "
                    objOleDbCmd.ExecuteNonQuery()

                    ' Subtracts punched breaks from tot_min only when tot_min is at least that
                    ' total, so tot_min does not go below zero here. break_minute records the
                    ' total.
                    objOleDbCmd.CommandText = "update " & tempDailyPunchRec & "   inner join " & temp_Rule_7_20 & "  on " & tempDailyPunchRec & ".emp_id=" & temp_Rule_7_20 & ".emp_id and format(" & tempDailyPunchRec & ".enter_time,'d')=" & temp_Rule_7_20 & ".day_no and " & tempDailyPunchRec & ".tot_min>=" & temp_Rule_7_20 & ".tot_break  set  " & tempDailyPunchRec & ".tot_min=" & tempDailyPunchRec & ".tot_min-" & temp_Rule_7_20 & ".tot_break, break_minute=" & temp_Rule_7_20 & ".tot_break "
                    objOleDbCmd.ExecuteNonQuery()


                    ' Then subtracts scheduled breaks under the same guard. Where both apply, both
                    ' come off tot_min and break_minute keeps this second total. For example, 540
                    ' less 15 punched and 30 scheduled minutes leaves 495.
                    objOleDbCmd.CommandText = "update " & tempDailyPunchRec & "   inner join " & temp_Rule_20 & "  on " & tempDailyPunchRec & ".emp_id=" & temp_Rule_20 & ".emp_id and clng(format(" & tempDailyPunchRec & ".att_month,'d'))=clng(" & temp_Rule_20 & ".day_no) and " & tempDailyPunchRec & ".tot_min>=" & temp_Rule_20 & ".tot_break  set  " & tempDailyPunchRec & ".tot_min=" & tempDailyPunchRec & ".tot_min-" & temp_Rule_20 & ".tot_break, break_minute=" & temp_Rule_20 & ".tot_break "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_Shift_Late_Early As String
                    temp_Shift_Late_Early = Create_RandomTableName() & "_Shift_Late_Early"
                    ' For each daily record, Shift_Late is the minutes from shift start to in
                    ' time, by time of day only: 09:20 against 09:00 gives 20, and early arrival
                    ' is negative. Shift_early is the minutes from out time to shift end, positive
                    ' for leaving early: 17:40 against 18:00 gives 20. For night shifts whose out
                    ' time falls the day after the in time, time of day is used as well; otherwise
                    ' the end is taken on the day after the out time. Only work_ids 1005, 1001,
                    ' 1002 and 1003 are measured.
                    objOleDbCmd.CommandText = "select distinct b.emp_id,b.enter_time,b.out_time,cdate(format(b.enter_time,'Short Date') &' '& format(a.shift_start,'Short Time')) as shift_start," _
                                              & " cdate(format(b.out_time,'Short Date') &' '& format(a.shift_end,'Short Time') ) as shift_end, " _
                                              & " datediff('n',cdate(format(a.shift_start,'Short Time')),cdate(format(b.enter_time,'Short Time'))) as Shift_Late," _
                                              & " iif(a.shift_status = 'D' , datediff('n',cdate(format(b.out_time,'Short Time')),cdate(format(a.shift_end,'Short Time') ))  " _
                                              & ",iif(datediff('d',enter_time,out_time) = 1 , datediff('n',cdate(format(b.out_time,'Short Time')),cdate(format(a.shift_end,'Short Time') ))   " _
                                              & ", datediff('n',b.out_time,cdate(format(dateadd('d',1,b.out_time),'Short Date') &' '& format(a.shift_end,'Short Time'))) )) as Shift_early,c.category_id  into " & temp_Shift_Late_Early & "  " _
                                              & "   from (( shift_master a inner join " & tempDailyPunchRec & " b on (a.id=b.shift_id  and (b.work_id=1005 or b.work_id=1001 or b.work_id=1002 or b.work_id=1003))  )" _
                                              & " inner join employees c on c.employee_id=b.emp_id )" _
                                              & " inner join  category_master_tra d on d.id=c.category_id  order by b.emp_id "
                    objOleDbCmd.ExecuteNonQuery()

                    ' shift_late_minute is stored only past a threshold: lateness above the rule
                    ' 12 time_value, or early arrival beyond the rule 5 time_value. With rule 12
                    ' at 10, 20 minutes late is stored and 8 minutes stays 0. Records are matched
                    ' by day number of the month.
                    objOleDbCmd.CommandText = "update ("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & "  inner join  "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & temp_Shift_Late_Early
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & "   on  ("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & temp_Shift_Late_Early
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".emp_id="
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".emp_id and day("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & temp_Shift_Late_Early
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".enter_time)=day("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".att_month)))  inner join  category_master_tra  on (category_master_tra.id="
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & temp_Shift_Late_Early
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".category_id and (("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & "category_master_tra.rule_id=12 and "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & temp_Shift_Late_Early
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".Shift_Late>category_master_tra.time_value) or ("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & "category_master_tra.rule_id=5 and "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & temp_Shift_Late_Early
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".Shift_Late<-(category_master_tra.time_value))))  set "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".shift_late_minute="
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & temp_Shift_Late_Early
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".Shift_Late  "
                    objOleDbCmd.ExecuteNonQuery()


                    ' Same pattern for departures: leaving early beyond the rule 13 time_value, or
                    ' late beyond the rule 6 time_value, sets early_dep_minute.
                    objOleDbCmd.CommandText = "update ("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & "  inner join  "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & temp_Shift_Late_Early
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & "   on  ("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & temp_Shift_Late_Early
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".emp_id="
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".emp_id and day("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & temp_Shift_Late_Early
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".enter_time)=day("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".att_month)))  inner join  category_master_tra  on (category_master_tra.id="
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & temp_Shift_Late_Early
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".category_id and (("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & "category_master_tra.rule_id=13 and "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & temp_Shift_Late_Early
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".Shift_early>category_master_tra.time_value) or ("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & "category_master_tra.rule_id=6 and "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & temp_Shift_Late_Early
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".Shift_early<-(category_master_tra.time_value))))  set "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".early_dep_minute="
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & temp_Shift_Late_Early
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".Shift_early  "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_shiftOt_Late As String
                    temp_shiftOt_Late = Create_RandomTableName() & "_shiftOt_Late"
                    ' Overtime per daily record depends on the category's applied rule. Rule 101
                    ' counts minutes from shift end to out time, so end 18:00 and out 19:10 give
                    ' 70. Rule 103 adds early arrival and late departure as positive numbers, so
                    ' -15 and -30 give 45. Otherwise it is tot_min less shift_minute. For night
                    ' shifts whose out time is not the day after the in time, rule 101 measures
                    ' from the next day's shift end, and rule 103 counts early arrival only.
                    objOleDbCmd.CommandText = "select distinct b.emp_id,b.enter_time,b.out_time,cdate(format(b.enter_time,'Short Date') &' '& format(a.shift_start,'Short Time')) as shift_start," _
                                              & "iif(a.shift_status = 'D' , switch((rule_id=101 and applied=1) , " _
                                              & " datediff('n',cdate(format(a.shift_end,'Short Time') ),cdate(format(b.out_time,'Short Time'))) , " _
                                              & "(rule_id=103 and applied=1) , (iif(shift_late_minute<0 , -(shift_late_minute) , 0) + iif( early_dep_minute<0 ,-(early_dep_minute) , 0 )) ,true, (b.tot_min-a.shift_minute) )  , " _
                                              & "switch(datediff('d',enter_time,out_time) =1 ,  switch((rule_id=101 and applied=1) , datediff('n',cdate(format(a.shift_end,'Short Time') ),cdate(format(b.out_time,'Short Time'))) , " _
                                              & "(rule_id=103 and applied=1) , (iif(shift_late_minute<0 , -(shift_late_minute) , 0) + iif( early_dep_minute<0 ,-(early_dep_minute) , 0 )) ,true, (b.tot_min-a.shift_minute) )   ,true, switch ( (rule_id=101 and applied=1) ," _
                                              & "  datediff('n',cdate(format(dateadd('d',1,b.out_time),'Short Date') &' '& format(a.shift_end,'Short Time') ),b.out_time) ," _
                                              & " (rule_id=103 and applied=1) ,  (iif(shift_late_minute<0 , -(shift_late_minute) , 0 )  + 0 )   ,true, (b.tot_min- a.shift_minute) ) )) as ot_minute,c.category_id  into " & temp_shiftOt_Late & "" _
                                              & "  from(( shift_master a inner join " & tempDailyPunchRec & "  b on (a.id=b.shift_id  and (b.work_id=1005 or b.work_id=1001 or b.work_id=1002 or b.work_id=1003)))  " _
                                              & " inner join employees c on c.employee_id=b.emp_id)  " _
                                              & " inner join  category_master_tra d on (d.id=c.category_id and ((d.rule_id=101 and applied=1) or (d.rule_id=102 and applied=1) or (d.rule_id=103 and applied=1)))  order by b.emp_id  "
                    objOleDbCmd.ExecuteNonQuery()


                    ' Overtime is stored only when it is positive, the employee has ot_alwd 'Yes',
                    ' and it reaches the rule 4 time_value. With rule 4 at 30, 25 minutes stays 0.
                    objOleDbCmd.CommandText = "update (("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & "    inner join     "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & temp_shiftOt_Late
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & " on ("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & temp_shiftOt_Late
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".emp_id="
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".emp_id and "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & temp_shiftOt_Late
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".enter_time="
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".enter_time  and "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & temp_shiftOt_Late
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".ot_minute>0)) inner join employees  on (employees.employee_id="
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & temp_shiftOt_Late
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".emp_id and employees.ot_alwd='Yes'))  inner join  category_master_tra  on (category_master_tra.id="
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & temp_shiftOt_Late
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".category_id and category_master_tra.rule_id=4 and "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & temp_shiftOt_Late
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".ot_minute>=category_master_tra.time_value)  set  "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".ot_minute="
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & temp_shiftOt_Late
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".ot_minute         "
                    objOleDbCmd.ExecuteNonQuery()


                    ' Rows whose in and out times are both exactly 00:00 with no minutes, such as
                    ' the synthesized leave, off, holiday and absent days, lose any late, early,
                    ' overtime or break minutes.
                    objOleDbCmd.CommandText = "update  " & tempDailyPunchRec & " set shift_late_minute=0,early_dep_minute=0,ot_minute=0,break_minute=0 where (format(enter_time,'Short Time')='00:00' and format(out_time,'Short Time')='00:00' and  tot_min=0)"
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_Rule_16 As String
                    temp_Rule_16 = Create_RandomTableName() & "_Rule_16"
                    ' Finds employees whose category applies rule 16 with a positive rule 13
                    ' time_value, carrying rule 16's deduct_value.
                    objOleDbCmd.CommandText = "select distinct b.employee_id as emp_id,a.deduct_value,d.time_value into " & temp_Rule_16 & "  from ( category_master_tra a inner join employees b on (a.id=b.category_id and (a.rule_id=16 and a.applied=1))) inner join category_master_tra d on (a.id=d.id and d.rule_id=13 and d.time_value>0)"
                    objOleDbCmd.ExecuteNonQuery()

                    ' Early departure above that time_value sets day_status to deduct_value and
                    ' work_id to 1004.
                    objOleDbCmd.CommandText = "update " & tempDailyPunchRec & "  inner join  " & temp_Rule_16 & "  on (" & temp_Rule_16 & ".emp_id=" & tempDailyPunchRec & ".emp_id and early_dep_minute > " & temp_Rule_16 & ".time_value)  set " & tempDailyPunchRec & ".day_status=" & temp_Rule_16 & ".deduct_value, " & tempDailyPunchRec & ".work_id=1004   "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_Rule_15 As String
                    temp_Rule_15 = Create_RandomTableName() & "_Rule_15"
                    ' Does the same pairing for lateness: rule 15 with rule 12's time_value,
                    ' applied by the next update.
                    objOleDbCmd.CommandText = "select distinct b.employee_id as emp_id,a.deduct_value,d.time_value into " & temp_Rule_15 & "  from ( category_master_tra a inner join employees b on (a.id=b.category_id and (a.rule_id=15 and a.applied=1))) inner join category_master_tra d on (a.id=d.id and d.rule_id=12 and d.time_value>0) "
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "update " & tempDailyPunchRec & "  inner join  " & temp_Rule_15 & "  on (" & temp_Rule_15 & ".emp_id=" & tempDailyPunchRec & ".emp_id and shift_late_minute > " & temp_Rule_15 & ".time_value)  set " & tempDailyPunchRec & ".day_status=" & temp_Rule_15 & ".deduct_value, " & tempDailyPunchRec & ".work_id=1004   "
                    objOleDbCmd.ExecuteNonQuery()

                    ' Rule 9: a 1005 day with tot_min below the rule's time_value becomes 1004
                    ' with 'Full Day'.
                    objOleDbCmd.CommandText = "update ("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & "   inner join employees  on ("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".emp_id=employees.employee_id and "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".work_id=1005  and  "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".tot_min>=0)) inner join  category_master_tra  on (category_master_tra.id=employees.category_id and category_master_tra.rule_id=9 and category_master_tra.time_value>0 ) set "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".day_status='Full Day',"
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".work_id=1004  where  "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".tot_min<category_master_tra.time_value    "
                    objOleDbCmd.ExecuteNonQuery()

                    ' Rule 8 runs after rule 9. Days already changed to 1004 no longer meet
                    ' work_id 1005, so only days rule 9 left alone can become 1004 with 'Half
                    ' Day'.
                    objOleDbCmd.CommandText = "update ("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & "   inner join employees  on ("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".emp_id=employees.employee_id and "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".work_id=1005  and  "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".tot_min>=0)) inner join  category_master_tra  on (category_master_tra.id=employees.category_id and category_master_tra.rule_id=8 and category_master_tra.time_value>0 ) set "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".day_status='Half Day',"
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".work_id=1004  where  "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".tot_min<category_master_tra.time_value    "
                    objOleDbCmd.ExecuteNonQuery()


                    '********************************** Variable Rules *****************************
                    Dim temp_withDuplicate_24A As String
                    temp_withDuplicate_24A = Create_RandomTableName() & "_withDuplicate_24A"
                    ' Rule 24 candidates are late days in the window for categories with a
                    ' positive rule 24 time_value, together with its deduct_value.
                    objOleDbCmd.CommandText = "select a.*,e.time_value,e.id as id,e.deduct_value into " & temp_withDuplicate_24A & " from ( " & tempDailyPunchRec & " a inner join employees d on a.emp_id=d.employee_id ) inner join category_master_tra e on (e.id=d.category_id and e.rule_id=24) where enter_time between cdate('" & tstart_date & "') and cdate('" & tend_date & "') and shift_late_minute>0 and e.time_value>0 order by enter_time  "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_withDuplicate_24 As String
                    temp_withDuplicate_24 = Create_RandomTableName() & "_withDuplicate_24"

                    objOleDbCmd.CommandText = "select att_month,emp_id,enter_time,work_id,time_value,id,deduct_value into " & temp_withDuplicate_24 & " from " & temp_withDuplicate_24A & " order by emp_id,att_month"
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_Dates_24 As String
                    temp_Dates_24 = Create_RandomTableName() & "_Dates_24"

                    ' Every candidate starts tagged 'Y'; the loop below marks the chosen ones 'N'.
                    objOleDbCmd.CommandText = "SELECT a.emp_id,a.att_month, a.enter_time, a.work_id,a.time_value,a.id,a.deduct_value,'Y' as tag into " & temp_Dates_24 & "  " _
                                              & "FROM " & temp_withDuplicate_24 & " a " _
                                              & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "select * from " & temp_Dates_24 & "  order by emp_id,att_month"


                    InitializeDataAdapter(objOleDbCmd, "ACCESS")
                    dt_AttData = New DataTable
                    AccessDataAdapter.Fill(dt_AttData)
                    Dim dv5 As DataView = dt_AttData.DefaultView
                    dt_AttData1 = dv5.ToTable(True, "time_value")
                    Dim row_no2 As Integer
                    ' Each distinct time_value N gets its own pass, which acts only on rows that
                    ' carry that N. The upper bound keeps rec_no + N inside the table, and when N
                    ' is at least the row count the pass does nothing.
                    For f As Integer = 0 To dt_AttData1.Rows.Count - 1
                        cnt_PunchInOut = dt_AttData1.Rows(f)("time_value")
                        For rec_no As Integer = 0 To dt_AttData.Rows.Count - (cnt_PunchInOut + 1)
                            emp_id = dt_AttData.Rows(rec_no)("emp_id")
                            Dim date1 As Date = dt_AttData.Rows(rec_no)("att_month")
                            Dim date2 As Date = dt_AttData.Rows(rec_no + cnt_PunchInOut)("att_month")
                            row_no2 = DateDiff(DateInterval.Day, date1, date2)
                            If cnt_PunchInOut = dt_AttData.Rows(rec_no)("time_value") Then
                                ' The row N places ahead is tagged when it belongs to the same
                                ' employee and its date is exactly N days later, which means N+1
                                ' consecutive late days. Assigning rec_no then skips past it, and
                                ' Next adds one more. With N = 2 and late days 3 to 7 in rows 0 to
                                ' 4, row 2 (day 5) is tagged and the pass ends.
                                If emp_id = dt_AttData.Rows(rec_no + cnt_PunchInOut)("emp_id") And row_no2 = cnt_PunchInOut Then
                                    dt_AttData.Rows(rec_no + cnt_PunchInOut)("tag") = "N"
                                    rec_no = rec_no + cnt_PunchInOut
                                End If
                            End If

                        Next
                    Next
                    ' Only the 'N' rows are handed to BlukInsert_Table for temp_Dates_24.
                    dt_AttData.DefaultView.RowFilter = "tag='N'"
                    BlukInsert_Table(objOleDb, objOleDbCmd, dt_AttData.DefaultView.ToTable, temp_Dates_24, "ACCESS", "")

                    Dim Temp_Rule_24 As String
                    Temp_Rule_24 = Create_RandomTableName() & "_Rule_24"
                    ' The updates and leave inserts that follow key on Temp_Rule_24 by employee
                    ' and enter_time, using its deduct_value.
                    objOleDbCmd.CommandText = "select distinct emp_id,enter_time,deduct_value  into " & Temp_Rule_24 & " from " & temp_Dates_24 & "  "
                    objOleDbCmd.ExecuteNonQuery()

                    ' A deduct_value of 'Absent' turns such a 1005 day into 1004 for the full day.
                    objOleDbCmd.CommandText = "update " & tempDailyPunchRec & " inner join " & Temp_Rule_24 & " on (" & tempDailyPunchRec & ".emp_id=" & Temp_Rule_24 & ".emp_id and " & tempDailyPunchRec & ".work_id=1005 and " & tempDailyPunchRec & ".enter_time=" & Temp_Rule_24 & ".enter_time and " & Temp_Rule_24 & ".deduct_value='Absent') set day_status='Full Day',work_id=1004  "
                    objOleDbCmd.ExecuteNonQuery()


                    Dim temp_emp_leave_entry_24L As String
                    temp_emp_leave_entry_24L = Create_RandomTableName() & "_emp_leave_entry"
                    objOleDbCmd.CommandText = "select 0 as id  , b.employee_id,b.leave_group,c.leave_id,cdate(format(a.enter_time,'Short Date')) as leave_from,cdate(format(a.enter_time,'Short Date') ) as leave_till,'Full Day' as leave_status,1 as taken,'A' as is_approved,'Late Arrival' as reason,'' as remarks,'01/01/1900' as start_time,'01/01/1900' as end_time,'ATT' as tag_type,month('" & tstart_date & "') as for_month,year('" & tstart_date & "') as for_year into " & temp_emp_leave_entry_24L & " from ( " & Temp_Rule_24 & " a inner join employees b on (a.emp_id=b.employee_id and a.deduct_value='Leave')) inner join leavegroup_master_rules c on (c.leave_group=b.leave_group and c.rule_id=1 and c.applied=1) order by employee_id"
                    objOleDbCmd.ExecuteNonQuery()


                    objOleDbCmd.CommandText = "select * from " & temp_emp_leave_entry_24L & ""
                    InitializeDataAdapter(objOleDbCmd, "ACCESS")
                    dt_AttData = New DataTable
                    AccessDataAdapter.Fill(dt_AttData)
                    ' New ids continue from the largest id in emp_leave_entry, or from 0 when the
                    ' table is empty; with 57 there, three rows get 58, 59 and 60. The iif keeps a
                    ' null maximum from reaching the Integer.
                    objOleDbCmd.CommandText = "select iif(isnull(max(id)),0,max(id)) from emp_leave_entry"
                    Dim leave_row_no As Integer = objOleDbCmd.ExecuteScalar
                    For i As Integer = 0 To dt_AttData.Rows.Count - 1
                        leave_row_no = leave_row_no + 1
                        dt_AttData.Rows(i)("id") = leave_row_no
                    Next
                    BlukInsert_Table(objOleDb, objOleDbCmd, dt_AttData, temp_emp_leave_entry_24L, "ACCESS", "")

                    ' Copies the entries into the real table. The select * relies on the work
                    ' table's columns being in the listed order.
                    objOleDbCmd.CommandText = "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved,reason,remarks,start_time,end_time,tag_type,for_month,for_year) " _
                                            & "select * from " & temp_emp_leave_entry_24L & ""
                    objOleDbCmd.ExecuteNonQuery()

                    ' The same days take that leave_id as work_id with 'Full Day'.
                    objOleDbCmd.CommandText = "update (( " & tempDailyPunchRec & "     inner join " & Temp_Rule_24 & "  on (" & tempDailyPunchRec & ".emp_id=" & Temp_Rule_24 & ".emp_id and " & tempDailyPunchRec & ".work_id=1005 and " & tempDailyPunchRec & ".enter_time=" & Temp_Rule_24 & ".enter_time and " & Temp_Rule_24 & ".deduct_value='Leave')) inner join employees  on " & tempDailyPunchRec & ".emp_id=employees.employee_id ) inner join leavegroup_master_rules  on (leavegroup_master_rules.leave_group=employees.leave_group and leavegroup_master_rules.rule_id=1 and leavegroup_master_rules.applied=1)   set day_status='Full Day',work_id=leavegroup_master_rules.leave_id "
                    objOleDbCmd.ExecuteNonQuery()
                    '************************************** Rule 11 ************************************


                    Dim temp_withDuplicate_11 As String
                    temp_withDuplicate_11 = Create_RandomTableName() & "_withDuplicate_11"
                    ' Rule 11 candidates are gathered like rule 24's, but tagged 'Y' in the same
                    ' statement.
                    objOleDbCmd.CommandText = "select a.*,e.time_value,e.id as id,e.deduct_value ,'Y' as tag into " & temp_withDuplicate_11 & " from (" & tempDailyPunchRec & " a inner join employees d on a.emp_id=d.employee_id) inner join category_master_tra e on (e.id=d.category_id and  e.rule_id=11) where   cdate(enter_time) between cdate('" & tstart_date & "') and cdate('" & tend_date & "') and shift_late_minute>0 and e.time_value>0 order by enter_time "
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "select * from " & temp_withDuplicate_11 & "  order by emp_id,att_month"


                    InitializeDataAdapter(objOleDbCmd, "ACCESS")
                    dt_AttData = New DataTable
                    AccessDataAdapter.Fill(dt_AttData)
                    Dim dv1 As DataView = dt_AttData.DefaultView
                    dt_AttData1 = dv1.ToTable(True, "time_value")
                    For f As Integer = 0 To dt_AttData1.Rows.Count - 1
                        cnt_PunchInOut = dt_AttData1.Rows(f)("time_value")
                        For rec_no As Integer = 0 To dt_AttData.Rows.Count - (cnt_PunchInOut + 1)
                            emp_id = dt_AttData.Rows(rec_no)("emp_id")
                            Dim date1 As Date = dt_AttData.Rows(rec_no)("att_month")
                            If cnt_PunchInOut = dt_AttData.Rows(rec_no)("time_value") Then
                                ' Unlike the rule 24 loop, there is no date check: the row N
                                ' places ahead is tagged whenever it belongs to the same employee,
                                ' however many days apart.
                                If emp_id = dt_AttData.Rows(rec_no + cnt_PunchInOut)("emp_id") Then
                                    dt_AttData.Rows(rec_no + cnt_PunchInOut)("tag") = "N"
                                    rec_no = rec_no + cnt_PunchInOut
                                End If
                            End If

                        Next
                    Next
                    dt_AttData.DefaultView.RowFilter = "tag='N'"
                    BlukInsert_Table(objOleDb, objOleDbCmd, dt_AttData.DefaultView.ToTable, temp_withDuplicate_11, "ACCESS", "")

                    Dim Temp_Rule_11 As String
                    Temp_Rule_11 = Create_RandomTableName() & "_Rule_11"
                    objOleDbCmd.CommandText = "select  distinct emp_id,enter_time,deduct_value  into " & Temp_Rule_11 & "  from " & temp_withDuplicate_11 & ""
                    objOleDbCmd.ExecuteNonQuery()

                    ' 'Absent' days become 1004 for the full day, as with rule 24.
                    objOleDbCmd.CommandText = "update " & tempDailyPunchRec & " inner join " & Temp_Rule_11 & "  on (" & tempDailyPunchRec & ".emp_id=" & Temp_Rule_11 & ".emp_id and " & tempDailyPunchRec & ".work_id=1005 and " & tempDailyPunchRec & ".enter_time=" & Temp_Rule_11 & ".enter_time  and " & Temp_Rule_11 & ".deduct_value='Absent') set day_status='Full Day',work_id=1004  "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_emp_leave_entry_11L As String
                    temp_emp_leave_entry_11L = Create_RandomTableName() & "_emp_leave_entry1"
                    ' 'Leave' days use the leave group's rule 2 leave_id instead of rule 1.
                    objOleDbCmd.CommandText = "select 0 as id  , b.employee_id,b.leave_group,c.leave_id,cdate(format(a.enter_time,'Short Date')) as leave_from,cdate(format(a.enter_time,'Short Date') ) as leave_till,'Full Day' as leave_status,1 as taken,'A' as is_approved,'Late Arrival' as reason,'' as remarks,'01/01/1900' as start_time,'01/01/1900' as end_time,'ATT' as tag_type,month('" & tstart_date & "') as for_month,year('" & tstart_date & "') as for_year into " & temp_emp_leave_entry_11L & " from ( " & Temp_Rule_11 & " a inner join employees b on (a.emp_id=b.employee_id and a.deduct_value='Leave')) inner join leavegroup_master_rules c on (c.leave_group=b.leave_group and c.rule_id=2 and c.applied=1) order by employee_id"
                    objOleDbCmd.ExecuteNonQuery()


                    objOleDbCmd.CommandText = "select * from " & temp_emp_leave_entry_11L & ""
                    InitializeDataAdapter(objOleDbCmd, "ACCESS")
                    dt_AttData = New DataTable
                    AccessDataAdapter.Fill(dt_AttData)
                    objOleDbCmd.CommandText = "select iif(isnull(max(id)),0,max(id)) from emp_leave_entry"
                    ' The maximum id is read again so these ids stay above the entries the
                    ' previous rule just inserted.
                    leave_row_no = objOleDbCmd.ExecuteScalar
                    For i As Integer = 0 To dt_AttData.Rows.Count - 1
                        leave_row_no = leave_row_no + 1
                        dt_AttData.Rows(i)("id") = leave_row_no
                    Next
                    BlukInsert_Table(objOleDb, objOleDbCmd, dt_AttData, temp_emp_leave_entry_11L, "ACCESS", "")
                    objOleDbCmd.CommandText = "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved,reason,remarks,start_time,end_time,tag_type,for_month,for_year) " _
                                            & "select * from " & temp_emp_leave_entry_11L & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "update (( " & tempDailyPunchRec & "     inner join " & Temp_Rule_11 & "  on (" & tempDailyPunchRec & ".emp_id=" & Temp_Rule_11 & ".emp_id and " & tempDailyPunchRec & ".work_id=1005 and " & tempDailyPunchRec & ".enter_time=" & Temp_Rule_11 & ".enter_time and " & Temp_Rule_11 & ".deduct_value='Leave')) inner join employees  on " & tempDailyPunchRec & ".emp_id=employees.employee_id ) inner join leavegroup_master_rules " _
                                             & " on (leavegroup_master_rules.leave_group=employees.leave_group and leavegroup_master_rules.rule_id=2 and leavegroup_master_rules.applied=1)   set day_status='Full Day',work_id=leavegroup_master_rules.leave_id "
                    objOleDbCmd.ExecuteNonQuery()


                    '************************************ Rule 23 *****************************
                    Dim temp_withDuplicate_23A As String
                    temp_withDuplicate_23A = Create_RandomTableName() & "_withDuplicate_23A"
                    ' Rule 23 repeats the rule 24 steps, including the consecutive-day check, but
                    ' gives half-day results.
                    objOleDbCmd.CommandText = "select a.*,e.time_value,e.id as id,e.deduct_value into " & temp_withDuplicate_23A & " from ( " & tempDailyPunchRec & " a inner join employees d on a.emp_id=d.employee_id ) inner join category_master_tra e on (e.id=d.category_id and e.rule_id=23) where enter_time between cdate('" & tstart_date & "') and cdate('" & tend_date & "') and shift_late_minute>0 and e.time_value>0 order by enter_time  "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_withDuplicate_23 As String

                    temp_withDuplicate_23 = Create_RandomTableName() & "_withDuplicate_23"
                    objOleDbCmd.CommandText = "select att_month,emp_id,enter_time,work_id,time_value,id,deduct_value into " & temp_withDuplicate_23 & " from " & temp_withDuplicate_23A & " order by emp_id,att_month"
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_Dates_23 As String
                    ' temp_Dates_24 uses this same suffix and still exists, so the two table names
                    ' differ only in their random part.
                    temp_Dates_23 = Create_RandomTableName() & "_Dates_24"

                    objOleDbCmd.CommandText = "SELECT a.emp_id,a.att_month, a.enter_time, a.work_id,a.time_value,a.id,a.deduct_value,'Y' as tag into " & temp_Dates_23 & "  " _
                                              & "FROM " & temp_withDuplicate_23 & " a " _
                                              & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "select * from " & temp_Dates_23 & "  order by emp_id,att_month"
                    InitializeDataAdapter(objOleDbCmd, "ACCESS")
                    dt_AttData = New DataTable
                    AccessDataAdapter.Fill(dt_AttData)
                    Dim dv3 As DataView = dt_AttData.DefaultView
                    dt_AttData1 = dv3.ToTable(True, "time_value")
                    For f As Integer = 0 To dt_AttData1.Rows.Count - 1
                        cnt_PunchInOut = dt_AttData1.Rows(f)("time_value")
                        For rec_no As Integer = 0 To dt_AttData.Rows.Count - (cnt_PunchInOut + 1)
                            emp_id = dt_AttData.Rows(rec_no)("emp_id")
                            Dim date1 As Date = dt_AttData.Rows(rec_no)("att_month")
                            Dim date2 As Date = dt_AttData.Rows(rec_no + cnt_PunchInOut)("att_month")
                            row_no2 = DateDiff(DateInterval.Day, date1, date2)
                            If cnt_PunchInOut = dt_AttData.Rows(rec_no)("time_value") Then
                                If emp_id = dt_AttData.Rows(rec_no + cnt_PunchInOut)("emp_id") And row_no2 = cnt_PunchInOut Then
                                    dt_AttData.Rows(rec_no + cnt_PunchInOut)("tag") = "N"
                                    rec_no = rec_no + cnt_PunchInOut
                                End If
                            End If
                        Next
                    Next
                    dt_AttData.DefaultView.RowFilter = "tag='N'"
                    BlukInsert_Table(objOleDb, objOleDbCmd, dt_AttData.DefaultView.ToTable, temp_Dates_23, "ACCESS", "")
                    Dim Temp_Rule_23 As String
                    Temp_Rule_23 = Create_RandomTableName() & "_Rule_23"
                    objOleDbCmd.CommandText = "select distinct emp_id,enter_time,deduct_value  into " & Temp_Rule_23 & " from " & temp_Dates_23 & "  "
                    objOleDbCmd.ExecuteNonQuery()


                    ' Here 'Absent' sets 'Half Day' with 1004.
                    objOleDbCmd.CommandText = "update " & tempDailyPunchRec & " inner join " & Temp_Rule_23 & " on (" & tempDailyPunchRec & ".emp_id=" & Temp_Rule_23 & ".emp_id and " & tempDailyPunchRec & ".work_id=1005 and " & tempDailyPunchRec & ".enter_time=" & Temp_Rule_23 & ".enter_time and " & Temp_Rule_23 & ".deduct_value='Absent') set day_status='Half Day',work_id=1004  "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_emp_leave_entry_23L As String
                    ' temp_emp_leave_entry_24L uses this same suffix and still exists, so the
                    ' names differ only in their random part.
                    temp_emp_leave_entry_23L = Create_RandomTableName() & "_emp_leave_entry"
                    ' Half-day leave entries use the leave group's rule 1 leave_id.
                    objOleDbCmd.CommandText = "select 0 as id  , b.employee_id,b.leave_group,c.leave_id,cdate(format(a.enter_time,'Short Date')) as leave_from,cdate(format(a.enter_time,'Short Date') ) as leave_till,'Half Day' as leave_status,1 as taken,'A' as is_approved,'Late Arrival' as reason,'' as remarks,'01/01/1900' as start_time,'01/01/1900' as end_time,'ATT' as tag_type,month('" & tstart_date & "') as for_month,year('" & tstart_date & "') as for_year into " & temp_emp_leave_entry_23L & " from ( " & Temp_Rule_23 & " a inner join employees b on (a.emp_id=b.employee_id and a.deduct_value='Leave')) inner join leavegroup_master_rules c on (c.leave_group=b.leave_group and c.rule_id=1 and c.applied=1) order by employee_id"
                    objOleDbCmd.ExecuteNonQuery()


                    objOleDbCmd.CommandText = "select * from " & temp_emp_leave_entry_23L & ""
                    InitializeDataAdapter(objOleDbCmd, "ACCESS")
                    dt_AttData = New DataTable
                    AccessDataAdapter.Fill(dt_AttData)
                    objOleDbCmd.CommandText = "select iif(isnull(max(id)),0,max(id)) from emp_leave_entry"
                    leave_row_no = objOleDbCmd.ExecuteScalar
                    For i As Integer = 0 To dt_AttData.Rows.Count - 1
                        leave_row_no = leave_row_no + 1
                        dt_AttData.Rows(i)("id") = leave_row_no
                    Next
                    BlukInsert_Table(objOleDb, objOleDbCmd, dt_AttData, temp_emp_leave_entry_23L, "ACCESS", "")

                    objOleDbCmd.CommandText = "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved,reason,remarks,start_time,end_time,tag_type,for_month,for_year) " _
                                            & "select * from " & temp_emp_leave_entry_23L & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "update (( " & tempDailyPunchRec & "     inner join " & Temp_Rule_23 & "  on (" & tempDailyPunchRec & ".emp_id=" & Temp_Rule_23 & ".emp_id and " & tempDailyPunchRec & ".work_id=1005 and " & tempDailyPunchRec & ".enter_time=" & Temp_Rule_23 & ".enter_time and " & Temp_Rule_23 & ".deduct_value='Leave')) inner join employees  on " & tempDailyPunchRec & ".emp_id=employees.employee_id ) inner join leavegroup_master_rules " _
                                             & " on (leavegroup_master_rules.leave_group=employees.leave_group and leavegroup_master_rules.rule_id=1 and leavegroup_master_rules.applied=1)   set day_status='Half Day',work_id=leavegroup_master_rules.leave_id "
                    objOleDbCmd.ExecuteNonQuery()
                    '************************************** Rule 10 ************************************

                    Dim temp_withDuplicate_10 As String
                    temp_withDuplicate_10 = Create_RandomTableName() & "_withDuplicate_10"
                    ' Rule 10 repeats the rule 11 steps without the date check, with half-day
                    ' results and the rule 2 leave_id.
                    objOleDbCmd.CommandText = "select a.*,e.time_value,e.id as id,e.deduct_value ,'Y' as tag into " & temp_withDuplicate_10 & " from (" & tempDailyPunchRec & " a inner join employees d on a.emp_id=d.employee_id) inner join category_master_tra e on (e.id=d.category_id and  e.rule_id=10) where   cdate(enter_time) between cdate('" & tstart_date & "') and cdate('" & tend_date & "') and shift_late_minute>0 and e.time_value>0 order by enter_time "
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "select * from " & temp_withDuplicate_10 & "  order by emp_id,att_month"
                    InitializeDataAdapter(objOleDbCmd, "ACCESS")
                    dt_AttData = New DataTable
                    AccessDataAdapter.Fill(dt_AttData)
                    Dim dv4 As DataView = dt_AttData.DefaultView
                    dt_AttData1 = dv4.ToTable(True, "time_value")
                    For f As Integer = 0 To dt_AttData1.Rows.Count - 1
                        cnt_PunchInOut = dt_AttData1.Rows(f)("time_value")
                        For rec_no As Integer = 0 To dt_AttData.Rows.Count - (cnt_PunchInOut + 1)
                            emp_id = dt_AttData.Rows(rec_no)("emp_id")
                            Dim date1 As Date = dt_AttData.Rows(rec_no)("att_month")
                            If cnt_PunchInOut = dt_AttData.Rows(rec_no)("time_value") Then
                                If emp_id = dt_AttData.Rows(rec_no + cnt_PunchInOut)("emp_id") Then
                                    dt_AttData.Rows(rec_no + cnt_PunchInOut)("tag") = "N"
                                    rec_no = rec_no + cnt_PunchInOut
                                End If
                            End If
                        Next
                    Next
                    dt_AttData.DefaultView.RowFilter = "tag='N'"
                    BlukInsert_Table(objOleDb, objOleDbCmd, dt_AttData.DefaultView.ToTable, temp_withDuplicate_10, "ACCESS", "")

                    Dim Temp_Rule_10 As String
                    Temp_Rule_10 = Create_RandomTableName() & "_Rule_10"
                    objOleDbCmd.CommandText = "select  distinct emp_id,enter_time,deduct_value  into " & Temp_Rule_10 & "  from " & temp_withDuplicate_10 & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "update " & tempDailyPunchRec & " inner join " & Temp_Rule_10 & "  on (" & tempDailyPunchRec & ".emp_id=" & Temp_Rule_10 & ".emp_id and " & tempDailyPunchRec & ".work_id=1005 and " & tempDailyPunchRec & ".enter_time=" & Temp_Rule_10 & ".enter_time  and " & Temp_Rule_10 & ".deduct_value='Absent') set day_status='Half Day',work_id=1004  "
                    objOleDbCmd.ExecuteNonQuery()


                    Dim temp_emp_leave_entry_10L As String
                    temp_emp_leave_entry_10L = Create_RandomTableName() & "_emp_leave_entry"
                    objOleDbCmd.CommandText = "select 0 as id  , b.employee_id,b.leave_group,c.leave_id,cdate(format(a.enter_time,'Short Date')) as leave_from,cdate(format(a.enter_time,'Short Date') ) as leave_till,'Half Day' as leave_status,1 as taken,'A' as is_approved,'Late Arrival' as reason,'' as remarks,'01/01/1900' as start_time,'01/01/1900' as end_time,'ATT' as tag_type,month('" & tstart_date & "') as for_month,year('" & tstart_date & "') as for_year into " & temp_emp_leave_entry_10L & " from ( " & Temp_Rule_10 & " a inner join employees b on (a.emp_id=b.employee_id and a.deduct_value='Leave')) inner join leavegroup_master_rules c on (c.leave_group=b.leave_group and c.rule_id=2 and c.applied=1) order by employee_id"
                    objOleDbCmd.ExecuteNonQuery()


                    objOleDbCmd.CommandText = "select * from " & temp_emp_leave_entry_10L & ""
                    InitializeDataAdapter(objOleDbCmd, "ACCESS")
                    dt_AttData = New DataTable
                    AccessDataAdapter.Fill(dt_AttData)
                    objOleDbCmd.CommandText = "select iif(isnull(max(id)),0,max(id)) from emp_leave_entry"
                    leave_row_no = objOleDbCmd.ExecuteScalar
                    For i As Integer = 0 To dt_AttData.Rows.Count - 1
                        leave_row_no = leave_row_no + 1
                        dt_AttData.Rows(i)("id") = leave_row_no
                    Next
                    BlukInsert_Table(objOleDb, objOleDbCmd, dt_AttData, temp_emp_leave_entry_10L, "ACCESS", "")
                    objOleDbCmd.CommandText = "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved,reason,remarks,start_time,end_time,tag_type,for_month,for_year) " _
                                            & "select * from " & temp_emp_leave_entry_10L & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "update (( " & tempDailyPunchRec & "     inner join " & Temp_Rule_10 & "  on (" & tempDailyPunchRec & ".emp_id=" & Temp_Rule_10 & ".emp_id and " & tempDailyPunchRec & ".work_id=1005 and " & tempDailyPunchRec & ".enter_time=" & Temp_Rule_10 & ".enter_time and " & Temp_Rule_10 & ".deduct_value='Leave')) inner join employees  on " & tempDailyPunchRec & ".emp_id=employees.employee_id ) inner join leavegroup_master_rules " _
                                             & " on (leavegroup_master_rules.leave_group=employees.leave_group and leavegroup_master_rules.rule_id=2 and leavegroup_master_rules.applied=1)   set day_status='Half Day',work_id=leavegroup_master_rules.leave_id "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim tempDailyPunchRec_weeklyoff As String
                    tempDailyPunchRec_weeklyoff = Create_RandomTableName() & "_Daily_att_weeklyoff"

                    ' Copies the daily records with a week number taken from enter_time moved back
                    ' one day, so each week boundary falls one day later than Format's own 'ww'
                    ' boundary.
                    objOleDbCmd.CommandText = "select a.*,Format( (dateadd('d',-1,a.enter_time)) ,'ww') as week_no  into " & tempDailyPunchRec_weeklyoff & " from " & tempDailyPunchRec & " a order by enter_time "
                    objOleDbCmd.ExecuteNonQuery()

                    Dim Temp_Rule_14_22 As String
                    Temp_Rule_14_22 = Create_RandomTableName() & "_Rule_14_22"
                    ' For each record, present_days counts the employee's 1005 days in that week
                    ' and week_days counts all the employee's records in it.
                    objOleDbCmd.CommandText = "select distinct a.att_month,a.emp_id,a.week_no," _
                                             & "(select count(*) from " & tempDailyPunchRec_weeklyoff & " where (emp_id=a.emp_id and week_no=a.week_no and work_id=1005))as present_days  ," _
                                             & "(select count(*) from " & tempDailyPunchRec_weeklyoff & " where (emp_id=a.emp_id and week_no=a.week_no)) as " _
                                             & " week_days  into " & Temp_Rule_14_22 & " from " & tempDailyPunchRec_weeklyoff & " a order by emp_id"
                    objOleDbCmd.ExecuteNonQuery()

                    ' Rule 14: in a week with fewer present days than time_value and more records
                    ' than time_value, off days coded 1001 or 1002 become 1004. With time_value 3,
                    ' a seven-record week with two present days loses its off days.
                    objOleDbCmd.CommandText = "update (("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec_weeklyoff
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & "   inner join  "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & Temp_Rule_14_22
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & "  on  ("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & Temp_Rule_14_22
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".emp_id="
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec_weeklyoff
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".emp_id and  "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & Temp_Rule_14_22
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".week_no="
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec_weeklyoff
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".week_no) )   inner join employees  on "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & Temp_Rule_14_22
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".emp_id=employees.employee_id ) inner join category_master_tra  on (employees.category_id=category_master_tra.id and category_master_tra.rule_id=14  and category_master_tra.applied=1 )  "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & "      set work_id=1004      where ( "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & Temp_Rule_14_22
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".present_days <category_master_tra.time_value and  "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & Temp_Rule_14_22
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".week_days > category_master_tra.time_value  and   work_id in (1001,1002))"
                    objOleDbCmd.ExecuteNonQuery()


                    ' Rule 22 applies the same test to 1003 days.
                    objOleDbCmd.CommandText = "update (("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec_weeklyoff
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & "   inner join  "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & Temp_Rule_14_22
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & "  on  ("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & Temp_Rule_14_22
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".emp_id="
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec_weeklyoff
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".emp_id and  "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & Temp_Rule_14_22
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".week_no="
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec_weeklyoff
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".week_no) )   inner join employees  on "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & Temp_Rule_14_22
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".emp_id=employees.employee_id ) inner join category_master_tra  on (employees.category_id=category_master_tra.id and category_master_tra.rule_id=22   and category_master_tra.applied=1 )  "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & "      set work_id=1004      where ( "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & Temp_Rule_14_22
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".present_days <category_master_tra.time_value and  "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & Temp_Rule_14_22
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".week_days > category_master_tra.time_value  and   work_id in (1003))"
                    objOleDbCmd.ExecuteNonQuery()

                    ' Copies work_id from the week copy back to the daily records, matched by
                    ' employee and enter_time.
                    objOleDbCmd.CommandText = "update "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & "  inner join "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec_weeklyoff
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & "  on "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec_weeklyoff
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".emp_id="
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".emp_id set "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".work_id="
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec_weeklyoff
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".work_id   where "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec_weeklyoff
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".enter_time = "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".enter_time"
                    objOleDbCmd.ExecuteNonQuery()

                    ' Applies to 1006 days whose in and out show the same time of day. An in time
                    ' of 00:00 moves to the shift start on that date. An out time of 00:00, or one
                    ' equal to the in time, moves to the shift end on the out date. A day with no
                    ' real times thus gets the shift's hours.
                    objOleDbCmd.CommandText = "update "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & "      inner join shift_master  on "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".shift_id=shift_master.id   set "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".enter_time=iif(format("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".enter_time,'Short Time')='00:00' ,  cdate(format("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".enter_time,'Short Date') &' '& format(shift_master.shift_start,'Short Time') ) , "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".enter_time ),out_time=iif( ((format("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".out_time,'Short Time')='00:00') or "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".enter_time="
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".out_time) , cdate(format("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".out_time,'Short Date') &' '& format(shift_master.shift_end,'Short Time') ) , "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".out_time )   where "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".work_id=1006 and format("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".enter_time,'Short Time')=format("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".out_time,'Short Time')"
                    objOleDbCmd.ExecuteNonQuery()

                    Dim tbl_NoPunchNeedEmp As String
                    tbl_NoPunchNeedEmp = Create_RandomTableName() & "_NoPunchNeed"

                    ' Lists employees whose category applies rule 19.
                    objOleDbCmd.CommandText = "select distinct employee_id as emp_id into " & tbl_NoPunchNeedEmp & " from ( employees a inner join category_master_tra b on (a.category_id=b.id and rule_id=19 and applied=1)) inner join " & tempEmployee & " c on a.employee_id=c.emp_id "
                    objOleDbCmd.ExecuteNonQuery()

                    ' Their 1004 days become 1005 with shift start and end times and the full
                    ' shift_minute. This undoes absences set by any earlier rule.
                    objOleDbCmd.CommandText = "update ("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & "  inner join shift_master  on ("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".shift_id=shift_master.id  and  "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".work_id=1004) ) inner join "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tbl_NoPunchNeedEmp
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & "  on  "
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".emp_id ="
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tbl_NoPunchNeedEmp
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".emp_id   set work_id=1005,enter_time=cdate(format("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".enter_time,'Short Date') &' '& format(shift_master.shift_start,'Short Time') ),out_time=cdate(format("
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & tempDailyPunchRec
                    objOleDbCmd.CommandText = objOleDbCmd.CommandText & ".out_time,'Short Date') &' '& format(shift_master.shift_end,'Short Time') ),tot_min=shift_master.shift_minute   "
                    objOleDbCmd.ExecuteNonQuery()


                    ' Drops records dated outside tstart_date to tend_date, removing the extra
                    ' days that the wider early window pulled in.
                    objOleDbCmd.CommandText = "delete from  " & tempDailyPunchRec & " where cdate(att_month)<cdate('" & tstart_date & "') or cdate(att_month)>cdate('" & tend_date & "') "
                    objOleDbCmd.ExecuteNonQuery()

                    temp_Table = Create_RandomTableName() & "_Emp_Team_A"
                    ' Builds the report rows: shift name, shift_start on att_month, and shift_end
                    ' on att_month or, for night shifts, the next day plus the rule 18 hours.
                    ' shift_hrs shows hours and two-digit minutes, so 510 gives 8:30. Team lead
                    ' data comes through left joins with 'NA' or 0 defaults. Inner joins to
                    ' branch, department, designation and the rule 18 row drop employees lacking
                    ' any of them. Self-joins on sign split late minutes into early_arrival and
                    ' late_arrival, and early minutes into early_departure and late_departure.
                    objOleDbCmd.CommandText = "select a.att_month,a.emp_id,a.enter_time as in_time,a.out_time as out_time,a.shift_groupid,a.shift_id,b.disp_name " _
                                            & "as shift_name,a.shift_late_minute,a.early_dep_minute,a.work_id,a.day_status, cdate(format(a.att_month,'Short Date') +' ' +format(b.shift_start,'Short Time') )  " _
                                            & "as shift_start, iif(b.shift_status='N',dateadd('h',+i.time_value,cdate(format(dateadd('d',1,a.att_month),'Short Date') +' ' + format(b.shift_end,'Short Time')) ) , " _
                                            & " cdate(format(a.att_month,'Short Date') +' ' + format(b.shift_end,'Short Time') ) ) as shift_end, b.shift_status,(iif(isnull(b.shift_minute),0,b.shift_minute)\60 & ':' " _
                                            & " & Format(iif(isnull(b.shift_minute),0,b.shift_minute) Mod 60,'00')) as shift_hrs, iif(isnull(d.id),0,d.id) as TL_ID,iif(isnull(d.login_name),'NA',d.login_name) " _
                                            & "as TL_Name,iif(isnull(d.mobile_no),'NA',d.mobile_no) as TL_MobileNo,iif(isnull(d.user_emailid),'NA',d.user_emailid) as TL_Email,iif(ISNULL(d.emp_id),0,d.emp_id) as " _
                                            & "TL_EMP_ID, e.employee_code,e.card_no,trim(e.employee_fname) + ' ' + iif(isnull(e.employee_lname),'',trim(e.employee_lname)) as employee_name," _
                                            & "f.name as Branch, g.name as Department, h.name as Designation ,iif(isnull(e.father_fname),'',trim(e.father_fname)) + ' ' + iif(isnull(e.father_lname),'',trim(e.father_lname)) " _
                                            & " as father_name,iif(isnull(email),'',email)  as email,iif(isnull(e.join_date),cdate('1900-01-01'),cdate(e.join_date))  as join_date,iif(isnull(e.res_mobile_no),'',e.res_mobile_no)  as mobile_no, " _
                                            & "iif(isnull(j.shift_late_minute),0,j.shift_late_minute) as early_arrival,iif(isnull(k.shift_late_minute),0,k.shift_late_minute) as late_arrival,iif(isnull(l.early_dep_minute),0,l.early_dep_minute) as early_departure," _
                                            & "iif(isnull(m.early_dep_minute),0,m.early_dep_minute) as late_departure into " & temp_Table & " from  ((((((((((((" & tempDailyPunchRec & "   a inner join shift_master b on a.shift_id=b.id) left outer join tbl_team c on a.emp_id=c.emp_id) left outer join Login_info d on (c.App_id=d.id and d.is_active=1)) inner join employees e on a.emp_id=e.employee_id) inner join branch_master f on e.branch_id=f.id) inner join emp_common_master g on (e.department_id=g.id and g.tag_type='DEPARTMENT')) inner join emp_common_master h on (e.designation_id=h.id and h.tag_type='DESIGNATION')) inner join category_master_tra i on (e.category_id=i.id and i.rule_id=18)) left outer join " & tempDailyPunchRec & "  j on (a.emp_id=j.emp_id and a.att_month=j.att_month and j.shift_late_minute<0)) left outer join " & tempDailyPunchRec & "  k on (a.emp_id=k.emp_id and a.att_month=k.att_month and k.shift_late_minute>0)) left outer join " & tempDailyPunchRec & "  l on (a.emp_id=l.emp_id and a.att_month=l.att_month and l.early_dep_minute>0)) left outer join " & tempDailyPunchRec & "  m on (a.emp_id=m.emp_id and a.att_month=m.att_month and m.early_dep_minute<0))"
                    objOleDbCmd.ExecuteNonQuery()

                    Dim temp_Emp_Team_B As String
                    temp_Emp_Team_B = Create_RandomTableName() & "_Emp_Team_B"
                    ' Keeps records dated enter_date or the day before, so a night shift that
                    ' began yesterday can still be reported.
                    objOleDbCmd.CommandText = "select * into " & temp_Emp_Team_B & "  from " & temp_Table & " where (Att_month=cdate(format('" & enter_date & "','Short Date'))  or Att_month=cdate(format(dateadd('d',-1,'" & enter_date & "'),'Short Date'))) "
                    objOleDbCmd.ExecuteNonQuery()

                    ' The latest shift end and start among those records decide the night-shift
                    ' branch below. With no records the scalar is DBNull, which cannot convert to
                    ' Date, so the run goes to the rollback.
                    objOleDbCmd.CommandText = "select MAX(shift_end) from  " & temp_Emp_Team_B & ""
                    Dim temp_shift_end As Date = objOleDbCmd.ExecuteScalar
                    objOleDbCmd.CommandText = "select Max(shift_start) from  " & temp_Emp_Team_B & ""
                    Dim temp_shift_start As Date = objOleDbCmd.ExecuteScalar

                    temp_Table_Emp_Team_C = Create_RandomTableName() & "_Emp_Team_C"
                    ' Copying the rows and then deleting them leaves an empty table with the same
                    ' columns for the branch inserts.
                    objOleDbCmd.CommandText = "select * into " & temp_Table_Emp_Team_C & " from " & temp_Emp_Team_B & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "delete from " & temp_Table_Emp_Team_C & ""
                    objOleDbCmd.ExecuteNonQuery()


                    ' Day shifts report enter_date's own records.
                    If shift_status = "D" Then
                        objOleDbCmd.CommandText = "insert into " & temp_Table_Emp_Team_C & "  select distinct * from " & temp_Emp_Team_B & " where shift_status='D' and cdate(Att_month)=cdate('" & enter_date.Date & "')"
                        objOleDbCmd.ExecuteNonQuery()


                    ElseIf shift_status = "N" And enter_date <= temp_shift_start And enter_date <= temp_shift_end Then
                        ' For night shifts, an enter_date on or before both the latest start and
                        ' the latest end counts as still inside the night that began the day
                        ' before. For example, records from days 16 and 17 starting at 22:00 give
                        ' a latest start of day 17 at 22:00, so an enter_date of day 17 at 03:00
                        ' reports day 16's night.
                        objOleDbCmd.CommandText = "insert into " & temp_Table_Emp_Team_C & " select distinct * from " & temp_Emp_Team_B & " where shift_status='N' and Att_month=cdate(dateadd('d',-1,cdate('" & enter_date.Date & "'))) "
                        objOleDbCmd.ExecuteNonQuery()
                    ElseIf shift_status = "N" And enter_date.Date = temp_shift_end.Date Then
                        ' Otherwise, when enter_date's date equals the latest end's date,
                        ' enter_date's own night records are used. If no branch matches, the table
                        ' stays empty.
                        objOleDbCmd.CommandText = "insert into " & temp_Table_Emp_Team_C & " select distinct * from " & temp_Emp_Team_B & " where shift_status='N' and  cdate(Att_month)=cdate('" & enter_date.Date & "') "
                        objOleDbCmd.ExecuteNonQuery()
                    End If

                    ' LA keeps late records whose shift span contains enter_date.
                    If rep_type = "LA" Then
                        objOleDbCmd.CommandText = "select distinct * from  " & temp_Table_Emp_Team_C & "" _
                                           & "  where shift_late_minute>0 and (cdate('" & enter_date & "')>=cdate(shift_start) and cdate('" & enter_date & "')<=cdate(shift_end))"
                    ElseIf rep_type = "ED" Then
                        ' ED keeps early departures once enter_date is at or after shift_end.
                        objOleDbCmd.CommandText = "select distinct * from " & temp_Table_Emp_Team_C & "" _
                                           & "  where early_dep_minute>0 and (cdate('" & enter_date & "')>=cdate(shift_end))"
                    ElseIf rep_type = "A" Then
                        ' A keeps 1004 'Full Day' records whose shift span contains enter_date.
                        objOleDbCmd.CommandText = "select distinct * from " & temp_Table_Emp_Team_C & " where work_id=1004 and day_status='Full Day' and (cdate('" & enter_date & "')>=cdate(shift_start) and cdate('" & enter_date & "')<=cdate(shift_end))"
                    ElseIf rep_type = "OD" Then
                        ' OD keeps 1006 records whose shift span contains enter_date.
                        objOleDbCmd.CommandText = "select distinct * from " & temp_Table_Emp_Team_C & " where work_id=1006 and (cdate('" & enter_date & "')>=cdate(shift_start) and cdate('" & enter_date & "')<=cdate(shift_end))"
                    ElseIf rep_type = "L" Then
                        ' L keeps records whose work_id is none of 1001 to 1007, such as the
                        ' leave_id values the leave steps write, limited to spans containing
                        ' enter_date.
                        objOleDbCmd.CommandText = "select distinct * from " & temp_Table_Emp_Team_C & " a where work_id not in (1001,1002,1003,1004,1005,1006,1007) and (cdate('" & enter_date & "')>=cdate(shift_start) and cdate('" & enter_date & "')<=cdate(shift_end))"
                    End If

                    InitializeDataAdapter(objOleDbCmd, "ACCESS")
                    ' The result is loaded into the Attendance_info table of the returned DataSet
                    ' before the work tables are dropped.
                    AccessDataAdapter.Fill(objdataset, "Attendance_info")


                    ' Each work table is dropped in turn, only on the success path; an exception
                    ' before the end jumps straight to the rollback.
                    objOleDbCmd.CommandText = "drop table " & TempTable & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & tempEmpShiftSchedule & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table " & ShiftDays & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & TempTable3 & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & TempTable2 & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & AutoShift & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & AutoShift_N & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & AutoShift_D & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & day_shift_punch & ""
                    objOleDbCmd.ExecuteNonQuery()
                    objOleDbCmd.CommandText = "drop table  " & tempEmpPunchDtlN & " "
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & tempEmpPunchDtlNN & ""
                    objOleDbCmd.ExecuteNonQuery()
                    objOleDbCmd.CommandText = "drop table  " & AutoNightShift & ""
                    objOleDbCmd.ExecuteNonQuery()
                    objOleDbCmd.CommandText = "drop table  " & tempEmpPunchDtlD & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & AutoDayShift & ""
                    objOleDbCmd.ExecuteNonQuery()
                    objOleDbCmd.CommandText = "drop table  " & temp_PunchIn_Out & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & tempEmpPunch & ""
                    objOleDbCmd.ExecuteNonQuery()
                    objOleDbCmd.CommandText = "drop table  " & temp_Table_Num & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_DateTable & ""
                    objOleDbCmd.ExecuteNonQuery()
                    objOleDbCmd.CommandText = "drop table " & temp_Leave & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_Leave_remove & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_Leave_Remove_A & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_Days & ""
                    objOleDbCmd.ExecuteNonQuery()
                    objOleDbCmd.CommandText = "drop table " & tbl_Weeklyoff & ""
                    objOleDbCmd.ExecuteNonQuery()
                    objOleDbCmd.CommandText = "drop table  " & tbl_WEEK_DAYS & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & tbl_Weeklyoff1 & ""
                    objOleDbCmd.ExecuteNonQuery()
                    objOleDbCmd.CommandText = "drop table  " & tbl_Weeklyoff_A & ""
                    objOleDbCmd.ExecuteNonQuery()


                    objOleDbCmd.CommandText = "drop table " & tbl_Weeklyoff_B & ""
                    objOleDbCmd.ExecuteNonQuery()
                    objOleDbCmd.CommandText = "drop table  " & tbl_Weeklyoff_C & ""
                    objOleDbCmd.ExecuteNonQuery()
                    objOleDbCmd.CommandText = "drop table  " & tbl_WEEK_DAYS1 & ""
                    objOleDbCmd.ExecuteNonQuery()
                    objOleDbCmd.CommandText = "drop table " & tbl_WO2_EmpSchedule & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & tbl_Holiday & ""
                    objOleDbCmd.ExecuteNonQuery()
                    objOleDbCmd.CommandText = "drop table  " & tempDailyPunchRec_N & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & tempepDailyPunchRec_all1 & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_absent_before & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_absent_after & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_Rule_3 & ""
                    objOleDbCmd.ExecuteNonQuery()
                    objOleDbCmd.CommandText = "drop table   " & temp_absent_before_H & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_Rule_21 & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & tbl_PUNCH_BREAK & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_Rule_7 & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_breakpunch & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_breakshift & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_outtime & ""
                    objOleDbCmd.ExecuteNonQuery()
                    objOleDbCmd.CommandText = "drop table  " & temp_outtime_final & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_intime & ""
                    objOleDbCmd.ExecuteNonQuery()
                    objOleDbCmd.CommandText = "drop table  " & temp_intime_final & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_commontime & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_Rule_7_20 & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_Rule_20 & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_Shift_Late_Early & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_shiftOt_Late & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_Rule_16 & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_Rule_15 & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_withDuplicate_24A & ""
                    objOleDbCmd.ExecuteNonQuery()


                    objOleDbCmd.CommandText = "drop table  " & temp_withDuplicate_24 & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_Dates_24 & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & Temp_Rule_24 & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_emp_leave_entry_24L & ""
                    objOleDbCmd.ExecuteNonQuery()


                    objOleDbCmd.CommandText = "drop table  " & temp_withDuplicate_11 & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_withDuplicate_23A & ""
                    objOleDbCmd.ExecuteNonQuery()
                    objOleDbCmd.CommandText = "drop table  " & temp_withDuplicate_23 & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_Dates_23 & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & Temp_Rule_23 & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table " & temp_withDuplicate_10 & ""
                    objOleDbCmd.ExecuteNonQuery()


                    objOleDbCmd.CommandText = "drop table  " & Temp_Rule_10 & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & tempDailyPunchRec_weeklyoff & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & Temp_Rule_14_22 & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_emp_leave_entry_10L & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_emp_leave_entry_23L & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_Punchrec & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & temp_absent_after_H & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & tbl_NoPunchNeedEmp & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table " & Temp_Rule_11 & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table " & temp_emp_leave_entry_11L & ""
                    objOleDbCmd.ExecuteNonQuery()
                    objOleDbCmd.CommandText = "drop table " & tempepDailyPunchRec_All & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table " & tempEmployee & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table " & temp_breakshift_A & ""
                    objOleDbCmd.ExecuteNonQuery()

                    objOleDbCmd.CommandText = "drop table  " & tempDailyPunchRec & ""
                    objOleDbCmd.ExecuteNonQuery()
                    objOleDbCmd.CommandText = "drop table  " & temp_Table & ""
                    objOleDbCmd.ExecuteNonQuery()
                    objOleDbCmd.CommandText = "drop table  " & temp_Emp_Team_B & ""
                    objOleDbCmd.ExecuteNonQuery()
                    objOleDbCmd.CommandText = "drop table  " & temp_Table_Emp_Team_C & ""
                    objOleDbCmd.ExecuteNonQuery()

                    ' The commit makes the emp_leave_entry deletions and inserts permanent,
                    ' together with the drops.
                    objOleDbTransaction.Commit()
                Catch ex As Exception
                    ' objOleDbTransaction is still Nothing when Open or BeginTransaction failed,
                    ' so the rollback is skipped in that case. Either way the error is shown in a
                    ' message box and not rethrown.
                    If objOleDbTransaction IsNot Nothing Then objOleDbTransaction.Rollback()
                    MsgBox(ex.Message)
                Finally
                End Try
            End Using
        Catch ex As Exception
            ' Catches failures outside the inner block, such as an invalid connection string when
            ' the connection is constructed.
            MsgBox(ex.Message)
        End Try
        ' Returns the DataSet in every case, and no exception reaches the caller. An error before
        ' Fill leaves it without Attendance_info.
        Return objdataset
    End Function

End Module
