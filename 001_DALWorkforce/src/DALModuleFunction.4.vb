' Rebuilds daily attendance for a set of employees over a date range from raw device punches. It
' writes the day rows to finalday_attendance, regenerated late-arrival leave to emp_leave_entry,
' comp-off candidates to emp_compoffdays and monthly totals to emp_working_tra, and returns those
' totals as the Attendance_info table. Every statement runs through one OleDbCommand bound to one
' transaction on one connection, and each step stages its result in a work table named with a
' Create_RandomTableName prefix; all of these are dropped before the commit. Punches are thinned
' of near-duplicates in memory, given a shift and a working date, paired into in/out spans, and
' merged with leave, weekly-off, holiday and absent filler rows. Category rules then adjust
' minutes and day status. The steps must run in the order shown, because each reads tables built
' earlier and several depend on work_id values that earlier updates have already changed.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Math
Partial Module DalModuleFunction
    ''' <summary>
    ''' strEmpId is the name of a table, not an id: queries join it on emp_id or read it with select
    ''' *, so it must hold that single column of employee ids. dt_Start and dt_End are both
    ''' inclusive days. The DataSet gets its Attendance_info table only when every step succeeds. On
    ''' any exception the transaction is rolled back, the message box is shown and the DataSet is
    ''' returned without that table.
    ''' </summary>
    Public Function Attendance_Process_All(ByVal connectionString As String, ByVal strEmpId As String, ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal blnShowGrid As Boolean = False, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim ds As New DataSet
        Try
            ' The inner Try/Finally sits inside this Using block, so the Finally runs before the
            ' connection is disposed, on success and on failure alike.
            Using oleDbConn As New OleDbConnection(connectionString)
                Dim cmd As New OleDbCommand
                Dim dtAll As New DataTable
                Dim dtTemp As New DataTable
                Dim indate As Date
                Dim punchdatetime As Date
                ' These counters are reused across phases. totminutes also holds whole-day gaps in
                ' the late-arrival loops. count numbers rows per employee and later holds the next
                ' emp_leave_entry id. Nothing should assume they still carry a value from an
                ' earlier phase.
                Dim totminutes As Integer, punchcount As Integer, rowno As Integer
                Dim k As Integer
                Dim intTimeValue As Integer
                Dim Emp_Id1 As Integer
                ' oleDbTran starts as Nothing so the Catch below rolls back only when
                ' BeginTransaction was actually reached; a failure in Open leaves nothing to undo.
                Dim oleDbTran As OleDbTransaction = Nothing
                Dim count As Integer
                Dim strdays As String
                Dim dt As DataTable
                Dim strTempAttRec As String
                Dim strExceptFinal As String
                Dim strEmpPunchdtlA As String
                Dim strempschedule As String
                Dim strtempShiftDays As String
                Dim strDefaultShift As String
                Dim strEmpPunchdtl As String
                Dim strAutoShift As String
                Dim strAutoShiftNight As String
                Dim strAutoShiftDay As String
                Dim strDayShiftA As String
                Dim strDayShiftA2 As String
                Dim strDayShift_A As String
                Dim strDayShift As String
                Dim strEmpPunchdtl_N As String
                Dim strEmpPunchdtl_N1 As String
                Dim strNightShiftA As String
                Dim strNightShift_A As String
                Dim strNightShift As String
                Dim strEmpPunchdtl_D As String
                Dim strAutoDayShift As String
                Dim strPunchRec As String
                Dim strPunchData As String
                Dim strEmpPunch As String
                Dim strTempTableNum As String
                Dim strDateTable As String
                Dim strLeave_details As String
                Dim strTempLeave_Remove As String
                Dim strTempLeave_Remove_A As String
                Dim strTempDays As String
                Dim strweeklyoff As String
                Dim strWeekly_Days As String
                Dim strWeeklyoff1 As String
                Dim strWeeklyoff_A As String
                Dim strWeeklyoff_B As String
                Dim strWeeklyoff_C As String
                Dim strWeekly_Days1 As String
                Dim strWO2Schedule As String
                Dim strHoliday As String
                Dim strDailyattFinal As String
                Dim strDailyattNight As String
                Dim strTempCopy_1 As String
                Dim strDailyattAbsent As String
                Dim strabsent_before As String
                Dim strAbsent_after As String
                Dim strRule_3 As String
                Dim strTempTable_H_before As String
                Dim strTempTable_H_after As String
                Dim strRule_21 As String
                Dim strpunchbreak As String
                Dim strRule_7 As String
                Dim strBreak As String
                Dim strTempBreak As String
                Dim strBreakshift As String
                Dim strNightShiftouttime As String
                Dim strNightShiftouttime_Final As String
                Dim strDayShiftintime As String
                Dim strDayShiftintime_Final As String
                Dim strCommonTime As String
                Dim strTemp7and20 As String
                Dim strTemp20 As String
                Dim strShift_Late_Early As String
                Dim strTempShift_Ot_Late As String
                Dim strTempTable16 As String
                Dim strTempTable15 As String
                Dim strWith_24A As String
                Dim strWith_24 As String
                Dim strDates_24 As String
                Dim strRule_24 As String
                Dim strTempTable_24 As String
                Dim strWith_11 As String
                Dim strRule_11 As String
                Dim strTempTable_11 As String
                Dim strWith_23A As String
                Dim strWith_23 As String
                Dim strDates_23 As String
                Dim strRule_23 As String
                Dim strTempTable_23 As String
                Dim strWith_10 As String
                Dim strRule_10 As String
                Dim strTempTable_10 As String
                Dim strDaily_att_weeklyoff As String
                Dim strRule_22 As String
                Dim strRule_14 As String
                Dim strTempTableNoPunch As String
                Dim strTempTable_Shift_halfDay As String
                Dim strDaily_att_A As String
                Dim strDailyattHalfDay As String
                Dim strTempWorkResult As String
                Dim strTempAppDate As String
                Dim strTempEmpCompRule As String
                Dim strTempCOffDays As String
                Dim strMonthlyAttendance As String
                Dim strFinalWorkDay As String
                Dim strEmp_days As String
                Try
                    oleDbConn.Open()
                    ' Every later statement goes through cmd, and the helper calls
                    ' (BlukInsert_Table, Month_Calender, InitializeDataAdapter) are handed this
                    ' same cmd. The whole run therefore shares the one transaction that the Catch
                    ' can roll back.
                    oleDbTran = oleDbConn.BeginTransaction
                    cmd.Connection = oleDbConn
                    cmd.Transaction = oleDbTran
                    ' The end bound is pushed one day later so that the between filters, which
                    ' compare against midnight, take in every punch of the last requested day.
                    ' Example: an end of day 30 becomes day 31 00:00, so a punch at 23:40 on day
                    ' 30 is kept. The original value is put back after the punch pairing, before
                    ' leave and weekly-off processing.
                    dt_End = DateAdd(DateInterval.Day, 1, dt_End)
                    ' Copies the raw punches of the requested employees in the widened range into
                    ' a private work table. Later steps can then delete from it and self-join it
                    ' without touching tran_deviceattrec.
                    strTempAttRec = Create_RandomTableName() & "_tran_deviceattrec_Tmp"
                    cmd.CommandText = "select a.* into " & strTempAttRec & " from tran_deviceattrec a inner join " & strEmpId & " b on (a.emp_id=b.emp_id and cdate(a.att_punchrecdate) between cdate('" & dt_Start & "') and cdate('" & dt_End & "') ) order by a.emp_id,a.att_punchrecdate"
                    cmd.ExecuteNonQuery()
                    strExceptFinal = Create_RandomTableName() & "_exceptfinal"
                    ' Finds, for each employee, the stored attendance row of the day before
                    ' dt_Start whose out_time reaches into dt_Start. Comparing against dt_Start
                    ' minus one second admits an out_time of exactly midnight. Example: the
                    ' previous day's night shift ending at 06:10 on the first requested day is
                    ' picked up here.
                    cmd.CommandText = "select a.emp_id,a.out_time into " & strExceptFinal & " from finalday_attendance a inner join " & strEmpId & " b on (a.emp_id=b.emp_id and cdate(a.att_month)=cdate('" & DateAdd(DateInterval.Day, -1, dt_Start) & "') and cdate(a.out_time)>cdate('" & DateAdd(DateInterval.Second, -1, dt_Start) & "') )"
                    cmd.ExecuteNonQuery()
                    ' Removes punches at or before that previous out_time, so punches already used
                    ' to close the prior day's night shift are not counted again as the first
                    ' punch of the new range.
                    cmd.CommandText = "delete " & strTempAttRec & ".*  from " & strTempAttRec & "  inner join " & strExceptFinal & "  on (" & strTempAttRec & ".emp_id=" & strExceptFinal & ".emp_id and " & strTempAttRec & ".att_punchrecdate<=" & strExceptFinal & ".out_time)"
                    cmd.ExecuteNonQuery()
                    ' Loads the punches of employees whose category has a rule-1 row, carrying
                    ' that row's time_value, a Tag of 'N' and Indate set to the calendar date of
                    ' the punch. The left self-join with count(*) numbers each punch by how many
                    ' of the employee's punches fall at or before it. Example: punches at 08:00,
                    ' 08:02 and 17:00 get row 1, 2 and 3. That row column is removed again before
                    ' the survivors are written back.
                    cmd.CommandText = "select M.punch_month,M.Emp_id,M.Card_Number ,M.Att_PunchDownDate , M.att_punchrecdate,M.Dev_Id,M.Dev_Location,M.Dev_Direction,M.Punch_RawDate," _
                    & "M.Dev_Verify,M.Punch_Tag,M.Aprved_Tag,M.Apl_userid,M.comp_id,M.remarks,M.time_value,M.tag,M.Indate,M.shift_id ,count(*) as row from " _
                    & "(SELECT T1.punch_month,T1.Emp_id,T1.Card_Number ,format(T1.Att_PunchDownDate,'yyyy/MM/dd') as Att_PunchDownDate , T1.att_punchrecdate," _
                    & "T1.Dev_Id,T1.Dev_Location,T1.Dev_Direction,T1.Punch_RawDate,T1.Dev_Verify,T1.Punch_Tag,T1.Aprved_Tag,T1.Apl_userid,T1.comp_id,T1.remarks,e.time_value,'N' as tag,cdate(format(T1.att_punchrecdate,'yyyy/MM/dd')) as Indate,0 as shift_id " _
                    & " FROM  ((" & strTempAttRec & " T1 inner join employees d on T1.emp_id=d.employee_id ) inner join category_master_tra e on (e.id=d.category_id and  e.rule_id=1))    where T1.emp_id in (select * from " & strEmpId & ") and cdate(T1.att_punchrecdate) between cdate('" & dt_Start & "') and   cdate('" & dt_End & "')  order by T1.emp_id,T1.att_punchrecdate)" _
                    & " as M left  join  " & strTempAttRec & " T on (T.emp_id=M.emp_id and T.att_punchrecdate<=M.att_punchrecdate)" _
                    & " group by M.punch_month,M.Emp_id,M.Card_Number ,M.Att_PunchDownDate , M.att_punchrecdate,M.Dev_Id,M.Dev_Location,M.Dev_Direction,M.Punch_RawDate,M.Dev_Verify,M.Punch_Tag,M.Aprved_Tag,M.Apl_userid,M.comp_id,M.remarks,M.time_value,M.tag,M.Indate,M.shift_id   order by T1.emp_id,T1.att_punchrecdate"
                    ' InitializeDataAdapter is called after CommandText is set and before the
                    ' shared AccessDataAdapter (declared outside this method) is filled. Every
                    ' later Fill in this method repeats that pairing.
                    InitializeDataAdapter(cmd, "ACCESS")
                    AccessDataAdapter.Fill(dtAll)
                    ' dtTemp is a copy with the same row order as dtAll. Index i therefore points
                    ' at the same punch in both: dtAll is read for times and dtTemp receives the
                    ' 'D' tags.
                    dtTemp = dtAll.Copy
                    Dim dtEmpid As New DataTable
                    ' Distinct employee ids drive the outer loop. Each pass walks the whole of
                    ' dtAll and acts only on rows whose Emp_id matches the current one.
                    dtEmpid = dtAll.DefaultView.ToTable(True, "Emp_id")
                    For j = 0 To dtEmpid.Rows.Count - 1
                        Emp_Id1 = dtEmpid.Rows(j)(0)
                        For i = 0 To dtAll.Rows.Count - 1
                            If Emp_Id1 = dtAll.Rows(i)("Emp_id") Then
                                indate = dtAll.Rows(i)("Indate")
                                ' The filter string puts the Date's default text form inside
                                ' quotes and converts Indate to DateTime. Compute counts how many
                                ' punches the employee has on that calendar date, so single-punch
                                ' days skip the duplicate scan.
                                strdays = String.Format("Convert([Indate],'System.DateTime') = '{0}'", indate)
                                punchcount = dtAll.Compute("count(att_punchrecdate)", strdays & " and emp_id=" & Emp_Id1.ToString & "")
                                k = 0
                                ' With only one punch on the day there is nothing to collapse, and
                                ' the row keeps the 'N' tag it got from the query.
                                If punchcount = 1 Then
                                    dtTemp.Rows(i).Item("Tag") = "N"
                                Else
                                    punchdatetime = CDate(IIf(IsDBNull(dtAll.Rows(i)("att_punchrecdate")) = True, 0, dtAll.Rows(i)("att_punchrecdate")))
                                    Dim str As String
                                    str = dtTemp.Rows(i).Item("Tag")
                                    k = dtAll.Rows(i)("time_value")
                                    rowno = 0
                                    ' Only a punch still tagged 'N' opens a window. A punch
                                    ' already marked 'D' by an earlier window never becomes a
                                    ' window start, so duplicates are always measured from the
                                    ' last kept punch rather than chained one after another.
                                    If str = "N" Then
                                        ' The forward scan runs to the end of the table instead of
                                        ' stopping at the day boundary. Later punches of the same
                                        ' employee on other days are simply too many minutes away
                                        ' to fall under k.
                                        For j1 = i To dtAll.Rows.Count - 1
                                            If Emp_Id1 = dtAll.Rows(j1)("Emp_id") Then
                                                Dim tempdate As Date
                                                tempdate = dtAll.Rows(j1)("att_punchrecdate")
                                                totminutes = DateDiff(DateInterval.Minute, punchdatetime, tempdate)
                                                If j1 <> i Then
                                                    ' k is the category's rule-1 time_value in minutes.
                                                    ' Example: with k=5, punches 08:00, 08:03, 08:07 tag
                                                    ' 08:03 only; 08:07 is 7 minutes away and later
                                                    ' opens its own window. DateDiff counts minute
                                                    ' boundaries, so a later punch in the same clock
                                                    ' minute gives 0 and is tagged.
                                                    If totminutes < k Then
                                                        dtTemp.Rows(j1).Item("Tag") = "D"
                                                    End If
                                                End If
                                            End If
                                        Next
                                    End If
                                End If
                            End If
                        Next
                    Next
                    ' The RowFilter only hides 'D' rows in the DefaultView. The table itself still
                    ' holds them until ToTable is called below, and ToTable honours the filter.
                    dtTemp.DefaultView.RowFilter = "Tag='N'"
                    strEmpPunchdtlA = Create_RandomTableName() & "_emppunchdtlA"
                    ' Removing Tag, time_value and row leaves dtTemp with exactly the columns, in
                    ' the same order, that the empty table built next selects. Adding a column to
                    ' one side without the other would misalign the bulk insert.
                    dtTemp.Columns.Remove("tag")
                    dtTemp.Columns.Remove("time_value")
                    dtTemp.Columns.Remove("row")
                    ' The where 1=2 clause copies only the column layout from the staged punches:
                    ' Indate as a date and shift_id as 0. The table starts empty and is then
                    ' filled from the surviving rows in dtTemp.
                    cmd.CommandText = "SELECT T1.punch_month,T1.Emp_id,T1.Card_Number ,format(T1.Att_PunchDownDate,'yyyy/MM/dd') as Att_PunchDownDate ,   T1.att_punchrecdate,T1.Dev_Id,T1.Dev_Location,T1.Dev_Direction,T1.Punch_RawDate,T1.Dev_Verify,T1.Punch_Tag,T1.Aprved_Tag,T1.Apl_userid,T1.comp_id,T1.remarks,cdate(format(T1.att_punchrecdate,'yyyy/MM/dd')) as Indate,0 as shift_id into " & strEmpPunchdtlA & " FROM  " & strTempAttRec & " T1  where 1=2"
                    cmd.ExecuteNonQuery()
                    BlukInsert_Table(oleDbConn, cmd, dtTemp.DefaultView.ToTable, strEmpPunchdtlA, "ACCESS", "")
                    strempschedule = Create_RandomTableName() & "_emp_shift_schedule"
                    ' Builds night-shift windows from emp_shift_schedule. Each window opens
                    ' rule-17 hours before shift_start on month_date and closes rule-18 hours
                    ' after shift_end on the next day. Example: shift 22:00 to 06:00, rule 17 = 2,
                    ' rule 18 = 3, month_date day 5 gives day 5 20:00 to day 6 09:00. Only shifts
                    ' with status 'N' are joined, so the iif always takes the next-day branch.
                    cmd.CommandText = "select a.employee_id,a.curr_shift_id,dateadd('h',-d.time_value,format([a.month_date],'short Date') &' '& format([b.shift_start],'Short Time'))  as InTime, dateadd('h',e.time_value,iif(b.shift_status='N',dateadd('d',1,a.month_date), a.month_date) &' '& format(b.shift_end,'Short Time') )  as outTime into " & strempschedule & "  from ((((emp_shift_schedule a inner join shift_master b on (a.curr_shift_id=b.id and b.shift_status='N')) inner join employees c on c.employee_id=a.employee_id) inner join category_master_tra d on (d.id=c.category_id and d.rule_id =17)) inner join category_master_tra e on (e.id=c.category_id and e.rule_id =18)) where cdate(a.month_date) between cdate('" & dt_Start & "')  and cdate('" & dt_End & "') and clng(a.employee_id) in (select clng(emp_id) from " & strEmpId & ")"
                    cmd.ExecuteNonQuery()
                    ' A punch inside a scheduled night window takes that schedule's shift. Its
                    ' Indate moves to the window's opening date, so a 02:00 punch on day 6 counts
                    ' toward day 5.
                    cmd.CommandText = "UPDATE  " & strEmpPunchdtlA & " INNER JOIN  " & strempschedule & "   ON( [" & strEmpPunchdtlA & "].[emp_id] = [" & strempschedule & "].[employee_id]  and  cdate([" & strEmpPunchdtlA & "].[att_punchrecdate]) between [" & strempschedule & "].[intime] and [" & strempschedule & "].[outtime] ) SET [" & strEmpPunchdtlA & "].[shift_id]  = [" & strempschedule & "].[curr_shift_id] ,[" & strEmpPunchdtlA & "].[indate]= cdate(format([" & strempschedule & "].[intime ],'yyyy/MM/dd')) "
                    cmd.ExecuteNonQuery()
                    ' Day shifts are matched by date alone: a punch whose Indate equals a schedule
                    ' month_date carrying a status-'D' shift gets that shift id. Indate is not
                    ' changed.
                    cmd.CommandText = "UPDATE ((  " & strEmpPunchdtlA & " INNER JOIN  emp_shift_schedule   ON( [" & strEmpPunchdtlA & "].[emp_id] = [emp_shift_schedule].[employee_id]  and  cdate([" & strEmpPunchdtlA & "].[indate]) = [emp_shift_schedule].[month_date]  ) ) inner join shift_master on( [shift_master].[id]= [emp_shift_schedule].[curr_shift_id]  and [shift_master].[shift_status]='D' )) SET [" & strEmpPunchdtlA & "].[shift_id]  =[emp_shift_schedule].[curr_shift_id]"
                    cmd.ExecuteNonQuery()
                    strtempShiftDays = Create_RandomTableName() & "_ShiftDays"
                    ' The Days table serves as a calendar for the default-shift windows.
                    ' Month_Calender is given the range, the table and the column, and the next
                    ' query cross-joins its rows as dates.
                    cmd.CommandText = "create table  " & strtempShiftDays & "([Days] datetime) "
                    cmd.ExecuteNonQuery()
                    Month_Calender(oleDbConn, cmd, dt_Start, dt_End, strtempShiftDays, "Days", "Y")
                    strDefaultShift = Create_RandomTableName() & "_default_Shift"
                    ' For employees whose own shift_id is a night shift, every calendar day is
                    ' crossed with that shift to build one window per day. It uses the same
                    ' rule-17 lead and rule-18 tail in hours as the scheduled windows above.
                    cmd.CommandText = "select * into " & strDefaultShift & "  from (select dateadd('h',-D.time_value,format([a.days],'short Date') &' '& format([D.shift_start],'Short Time'))  as InTime, dateadd('h',D.time_valueN,iif(D.shift_status='N',dateadd('d',1,a.days), a.days) &' '& format(D.shift_end,'Short Time') )  as outTime,D.employee_id,D.shift_id  from (select  d.time_value as time_value,e.time_value as time_valueN,c.shift_start as shift_start,c.shift_end,c.shift_status,b.employee_id,b.shift_id  from ((( employees b inner join shift_master c on (b.shift_id=c.id and c.shift_status='N')) inner join  category_master_tra d on (d.id=b.category_id and d.rule_id =17))  inner join category_master_tra e on (e.id=b.category_id and e.rule_id =18)) where b.employee_id in (select * from " & strEmpId & ") ) as D," & strtempShiftDays & "  a order by  D.employee_id,a.days ) as res"
                    cmd.ExecuteNonQuery()
                    ' Default night windows fill only punches still without a shift (0 or null),
                    ' so scheduled assignments made above take priority. Indate becomes the
                    ' window's opening date.
                    cmd.CommandText = "update  " & strEmpPunchdtlA & "  inner join " & strDefaultShift & "  on ([" & strDefaultShift & "].[employee_id]=[" & strEmpPunchdtlA & "].[emp_id] and ( [" & strEmpPunchdtlA & "].[shift_id]=0 or [" & strEmpPunchdtlA & "].[shift_id] is null ) and [" & strEmpPunchdtlA & "].[att_punchrecdate] between cdate([" & strDefaultShift & "].[intime]) and cdate([" & strDefaultShift & "].[outtime]) )  set [" & strEmpPunchdtlA & "].[shift_id]=[" & strDefaultShift & "].[shift_id] ,[" & strEmpPunchdtlA & "].[indate]=format([" & strDefaultShift & "].[Intime],'Short Date') "
                    cmd.ExecuteNonQuery()
                    ' Punches still without a shift take the employee's own day shift, but only on
                    ' dates with no emp_shift_schedule row at all for that employee.
                    cmd.CommandText = "update (( " & strEmpPunchdtlA & "  inner join employees on ([employees].[employee_id]=[" & strEmpPunchdtlA & "].[emp_id] and [" & strEmpPunchdtlA & "].[shift_id]=0 or [" & strEmpPunchdtlA & "].[shift_id] is null ))  inner join shift_master on ([shift_master].[id]=[employees].[shift_id] and [shift_master].[shift_status]='D'))  set [" & strEmpPunchdtlA & "].[shift_id]=[employees].[shift_id] where (select count(curr_shift_id) from emp_shift_schedule where employee_id=[" & strEmpPunchdtlA & "].[emp_id]  and    cdate([emp_shift_schedule].[month_date])=cdate([" & strEmpPunchdtlA & "].[indate]))=0  "
                    cmd.ExecuteNonQuery()
                    ' When the schedule row for the punch date carries curr_shift_id 1001 or 1002,
                    ' the punch takes the employee's own shift id instead. These are the same
                    ' codes the weekly-off steps below use as work_id values.
                    cmd.CommandText = "update ((" & strEmpPunchdtlA & "  inner join employees on ([employees].[employee_id]=[" & strEmpPunchdtlA & "].[emp_id] and [" & strEmpPunchdtlA & "].[shift_id]=0 or [" & strEmpPunchdtlA & "].[shift_id] is null ))  inner join emp_shift_schedule on ([emp_shift_schedule].[employee_id]=[" & strEmpPunchdtlA & "].[emp_id] and cdate([" & strEmpPunchdtlA & "].[indate])=cdate([emp_shift_schedule].[month_date]) and [emp_shift_schedule].[curr_shift_id] in (1001,1002)))  set  [" & strEmpPunchdtlA & "].[shift_id]=[employees].[shift_id] "
                    cmd.ExecuteNonQuery()

                    strEmpPunchdtl = Create_RandomTableName() & "_emppunchdtl"
                    ' row_order is added as 0 here and filled in per employee after the auto-shift
                    ' pass. Later pairing depends on its parity.
                    cmd.CommandText = "select *,0 as row_order into " & strEmpPunchdtl & " from " & strEmpPunchdtlA & " "
                    cmd.ExecuteNonQuery()
                    strAutoShift = Create_RandomTableName() & "_autoshift"
                    strAutoShiftNight = Create_RandomTableName() & "_autoshift_night"
                    strAutoShiftDay = Create_RandomTableName() & "_autoshift_day"

                    ' Collects the candidate shifts of auto-shift employees: autoshift_alwd =
                    ' 'Yes' and rule 104 applied, each shift of their group. time_from and
                    ' time_till are shift_start minus rule-105 minutes and plus rule-106 minutes.
                    ' Example: start 09:00, 30 and 60 give 08:30 to 10:00. Night shifts also get
                    ' min/max bounds from the rule-17 and rule-18 hours. max_punch is the rule-28
                    ' value, or 0 when that rule is absent.
                    cmd.CommandText = "select a.employee_id,a.shift_groupid,b.master_id,c.name,c.shift_start,c.shift_end,c.shift_minute,c.shift_status,dateadd('n',-d.time_value,cdate((format(shift_start,'yyyy/MM/dd') &' '& format(shift_start,'Short Time')) )) as time_from, dateadd('n',+ e.time_value,cdate((format(shift_start,'yyyy/MM/dd') &' '& format(shift_start,'Short Time')))) as time_till, iif(c.shift_status='D' ,c.shift_end ,dateadd('h',- g.time_value,cdate((format(shift_start,'yyyy/MM/dd') &' '& format(shift_start,'Short Time'))))) as min_shift_start, iif(c.shift_status='D' , c.shift_end , dateadd('h',+f.time_value,cdate((format(shift_end,'yyyy/MM/dd') &' '& format(shift_end,'Short Time')))) ) as max_shift_end,iif(isnull(j.time_value),0,j.time_value) as max_punch  into " & strAutoShift & " from (((((((( employees a inner join grp_master_assign b on (a.shift_groupid=b.grp_id and a.autoshift_alwd='Yes')) inner join shift_master c on b.master_id=c.id) inner join category_master_tra d on (a.category_id=d.id and d.rule_id=105)) inner join category_master_tra e on (a.category_id=e.id and e.rule_id=106)) inner join category_master_tra f on (a.category_id=f.id and f.rule_id=18))    inner join category_master_tra g on (a.category_id=g.id and g.rule_id=17)) inner join category_master_tra h on (a.category_id=h.id and h.rule_id=104 and h.applied=1)) left join category_master_tra j on (a.category_id=j.id and j.rule_id=28 and j.applied=1))   where employee_id in (select emp_id from " & strEmpId & ") order by a.employee_id,b.grp_id,b.master_id  "
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "select * into " & strAutoShiftNight & " from " & strAutoShift & " where shift_status='N' "
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "select * into " & strAutoShiftDay & "  from " & strAutoShift & "  where shift_status='D'"
                    cmd.ExecuteNonQuery()
                    ' For auto-shift employees, Indate is reset to the punch's own calendar date,
                    ' which discards the schedule and default-shift dates set above. Their shift
                    ' is then chosen again from the punch times.
                    cmd.CommandText = "update (" & strEmpPunchdtl & " inner join " & strAutoShift & " on ([" & strEmpPunchdtl & "].emp_id=[" & strAutoShift & "].employee_id)) set [" & strEmpPunchdtl & "].[indate]=format([" & strEmpPunchdtl & "].[att_punchrecdate],'Short Date') "
                    cmd.ExecuteNonQuery()

                    strDayShiftA = Create_RandomTableName() & "_day_shift_A1"
                    ' Keeps the punches that could belong to a night shift. These are punches at
                    ' or after that day's time_from, or punches whose time of day is no later than
                    ' max_shift_end. indate_new is the same date for evening punches and the
                    ' previous date for early-morning ones. Example: time_from 21:30 and
                    ' max_shift_end 09:00 turn punches at day 5 22:00 and day 6 07:00 into
                    ' indate_new day 5, while day 6 14:00 is dropped.
                    cmd.CommandText = "select distinct a.*,iif((cdate(a.att_punchrecdate)>=(cdate((format(a.att_punchrecdate,'yyyy/MM/dd') &' '& format(c.time_from,'Short Time'))))),format(a.att_punchrecdate,'yyyy/MM/dd'),format(dateadd('d',-1,a.att_punchrecdate),'yyyy/MM/dd')) as indate_new,0 as count_order into " & strDayShiftA & " from (" & strEmpPunchdtl & " a inner join " & strAutoShiftNight & " c on a.emp_id=c.employee_id) inner join " & strAutoShiftNight & " d on (a.emp_id=d.employee_id) where ((cdate(a.att_punchrecdate)>=cdate((format(a.att_punchrecdate,'yyyy/MM/dd') &' '& format(c.time_from,'Short Time')))) or (dateadd('d',1,a.att_punchrecdate)<=cdate((format(dateadd('d',1,a.att_punchrecdate),'yyyy/MM/dd')  &' '& format(d.max_shift_end,'Short Time'))))) order by emp_id, indate"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "select * from " & strDayShiftA & " order by emp_id, att_punchrecdate"

                    InitializeDataAdapter(cmd, "ACCESS")
                    dtAll = New DataTable
                    AccessDataAdapter.Fill(dtAll)
                    count = 0

                    ' Numbers rows per employee in emp_id, punch-time order by looking one row
                    ' ahead; the count resets when the next row belongs to another employee.
                    ' Trace: employees 7, 7, 7, 9 give 1, 2, 3, 1. The last row always gets count
                    ' + 1. An empty table skips the loop.
                    For i = 0 To dtAll.Rows.Count - 1
                        Emp_Id1 = dtAll.Rows(i)("emp_id")
                        If i = dtAll.Rows.Count - 1 Then
                            dtAll.Rows(i)("count_order") = count + 1
                        Else
                            If Emp_Id1 = dtAll.Rows(i + 1)("emp_id") Then
                                count = count + 1
                                dtAll.Rows(i)("count_order") = count
                            Else
                                dtAll.Rows(i)("count_order") = count + 1
                                count = 0
                            End If
                        End If
                    Next
                    ' The numbered rows go back to the same table through BlukInsert_Table, so
                    ' that count_sno below can be computed from count_order in SQL.
                    BlukInsert_Table(oleDbConn, cmd, dtAll, strDayShiftA, "ACCESS", "")
                    strDayShiftA2 = Create_RandomTableName() & "_day_shift_A2"

                    ' count_sno is the position of a punch within its employee's indate_new group:
                    ' it counts how many of that group's rows have count_order up to its own.
                    ' Example: count_order 4, 5 and 6 sharing one indate_new give count_sno 1, 2
                    ' and 3.
                    cmd.CommandText = "select a.*, (select count(*) from  " & strDayShiftA & " s where cdate(s.indate_new)=cdate(a.indate_new) and count_order<=a.count_order and emp_id=a.emp_id) as count_sno into " & strDayShiftA2 & "  from " & strDayShiftA & " as a order by a.emp_id,a.att_punchrecdate"
                    cmd.ExecuteNonQuery()

                    strDayShift_A = Create_RandomTableName() & "_day_shift_A"
                    ' Narrows the night candidates to punches whose time of day lies inside a
                    ' day-shift start window or a night-shift start window. Only these can decide
                    ' which shift the employee started.
                    cmd.CommandText = "select a.* into " & strDayShift_A & " from (" & strDayShiftA2 & " a inner join " & strAutoShiftDay & " b on a.emp_id=b.employee_id) inner join " & strAutoShiftNight & " c on (a.emp_id=c.employee_id) where ((cdate(a.att_punchrecdate) between cdate((format(a.att_punchrecdate,'yyyy/MM/dd') &' '& format(b.time_from,'Short Time')))  and cdate((format(a.att_punchrecdate,'yyyy/MM/dd') &' '& format(b.time_till,'Short Time'))) ) or (cdate(a.att_punchrecdate) between cdate((format(a.att_punchrecdate,'yyyy/MM/dd') &' '& format(c.time_from,'Short Time'))) and cdate((format(a.att_punchrecdate,'yyyy/MM/dd') &' '& format(c.time_till,'Short Time')))) )"
                    cmd.ExecuteNonQuery()
                    strDayShift = Create_RandomTableName() & "_day_shift"
                    ' The day-shift in-time of each employee and calendar date is the earliest
                    ' punch inside a day-shift start window. The punch qualifies when it is the
                    ' first of its group or its position exceeds max_punch. With max_punch 0 every
                    ' position from 1 up passes.
                    cmd.CommandText = "select a.emp_id,a.indate,min(a.att_punchrecdate) as in_time into " & strDayShift & " from " & strDayShift_A & " a inner join " & strAutoShiftDay & " b on a.emp_id=b.employee_id and (cdate(a.att_punchrecdate)>=cdate((format(a.att_punchrecdate,'yyyy/MM/dd') &' '& format(b.time_from,'Short Time'))) and cdate(a.att_punchrecdate)<=cdate((format(a.att_punchrecdate,'yyyy/MM/dd') &' '& format(b.time_till,'Short Time')))) and (a.count_sno<=1 or a.count_sno>b.max_punch) group by a.emp_id,a.indate"
                    cmd.ExecuteNonQuery()
                    strEmpPunchdtl_N = Create_RandomTableName() & "_emppunchdtl_N"
                    ' Night in-times are taken only on dates that have no day-shift in-time. A
                    ' date already claimed by a day shift is never also started as a night shift.
                    cmd.CommandText = "select a.emp_id,a.indate,min(a.att_punchrecdate) as in_time into " & strEmpPunchdtl_N & "   from " & strEmpPunchdtl & "  a inner join " & strAutoShiftNight & " b on a.emp_id=b.employee_id and (cdate(a.att_punchrecdate)>=cdate((format(a.att_punchrecdate,'yyyy/MM/dd')  &' '& format(b.time_from,'Short Time')) ) and cdate( a.att_punchrecdate)<=cdate((format(a.att_punchrecdate,'yyyy/MM/dd')  &' '& format(b.time_till,'Short Time')) ) ) where cdate(a.indate) not in (select cdate(indate) from " & strDayShift & " where emp_id=a.emp_id) group by emp_id,indate"
                    cmd.ExecuteNonQuery()
                    strEmpPunchdtl_N1 = Create_RandomTableName() & "_emppunchdtl_N1"
                    ' max_shift_end is rebuilt on the day after the in-time, using the shift's
                    ' max_shift_end time of day. It is the latest moment a punch can still close
                    ' that night.
                    cmd.CommandText = "select cdate((format(dateadd('d',1,b.in_time),'yyyy/MM/dd')  &' '& format(a.max_shift_end,'Short Time')) ) as max_shift_end,b.*,a.shift_status into " & strEmpPunchdtl_N1 & " from " & strAutoShiftNight & " a inner join " & strEmpPunchdtl_N & " b on a.employee_id=b.emp_id and (b.in_time>=cdate((format(b.in_time,'yyyy/MM/dd')  &' '& format(a.time_from,'Short Time'))) and b.in_time<=cdate((format(b.in_time,'yyyy/MM/dd')  &' '& format(a.time_till,'Short Time')) ))"
                    cmd.ExecuteNonQuery()
                    strNightShiftA = Create_RandomTableName() & "_auto_nightshift_A"
                    ' Gathers, for each night in-time, the punches of that night. These are
                    ' punches on the same Indate inside the start window, or punches on the
                    ' max_shift_end date no later than it. Distinct removes the repeats caused by
                    ' several night shifts in one group.
                    cmd.CommandText = "select distinct a.emp_id,c.Indate,a.att_punchrecdate as in_time,b.master_id,b.shift_status,0 as row_order into " & strNightShiftA & " from (" & strEmpPunchdtl & "   a inner join " & strAutoShiftNight & "  b on a.emp_id=b.employee_id) inner join " & strEmpPunchdtl_N1 & " c on b.employee_id=c.emp_id  where cdate(a.indate)=cdate(c.indate) and (cdate(a.att_punchrecdate)>= cdate((format(a.att_punchrecdate,'yyyy/MM/dd')  &' '& format(b.time_from,'Short Time')) ) and cdate(a.att_punchrecdate)<=cdate((format(a.att_punchrecdate,'yyyy/MM/dd')  &' '& format(b.time_till,'Short Time')) )) or (cdate(a.att_punchrecdate)<=cdate(c.max_shift_end) and format(a.att_punchrecdate,'yyyy/MM/dd')=format(c.max_shift_end,'yyyy/MM/dd') and a.emp_id=c.emp_id) order by a.emp_id "

                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "select * from " & strNightShiftA & " order by emp_id, in_time"

                    InitializeDataAdapter(cmd, "ACCESS")
                    dtAll = New DataTable
                    AccessDataAdapter.Fill(dtAll)
                    count = 0
                    ' Same look-ahead numbering as above, now as row_order over the night rows in
                    ' emp_id, in_time order.
                    For i = 0 To dtAll.Rows.Count - 1
                        Emp_Id1 = dtAll.Rows(i)("emp_id")
                        If i = dtAll.Rows.Count - 1 Then
                            dtAll.Rows(i)("row_order") = count + 1
                        Else
                            If Emp_Id1 = dtAll.Rows(i + 1)("emp_id") Then
                                count = count + 1
                                dtAll.Rows(i)("row_order") = count
                            Else
                                dtAll.Rows(i)("row_order") = count + 1
                                count = 0
                            End If
                        End If
                    Next

                    ' The numbered night rows are written back so the sno query below can read
                    ' row_order.
                    BlukInsert_Table(oleDbConn, cmd, dtAll, strNightShiftA, "ACCESS", "")
                    strNightShift_A = Create_RandomTableName() & "_auto_nightshift_B"
                    ' sno is the punch's position within its employee's night date, built the same
                    ' way as count_sno for the day candidates.
                    cmd.CommandText = "select a.*, (select count(*) from  " & strNightShiftA & " s where cdate(s.indate)=cdate(a.indate) and row_order<=a.row_order and emp_id=a.emp_id) as sno into " & strNightShift_A & "  from " & strNightShiftA & " as a order by a.emp_id,a.in_time"

                    cmd.ExecuteNonQuery()
                    strNightShift = Create_RandomTableName() & "_auto_nightshift"
                    ' Keeps only the first max_punch punches of each night, matched to the shift
                    ' whose master_id produced them. With rule 28 absent, max_punch is 0 from the
                    ' iif above and no row passes this join.
                    cmd.CommandText = "select a.emp_id,a.indate,a.in_time,a.master_id,a.shift_status into " & strNightShift & " from " & strNightShift_A & " a inner join " & strAutoShiftNight & " b on a.emp_id=b.employee_id and a.master_id=b.master_id and a.sno<=b.max_punch"
                    cmd.ExecuteNonQuery()
                    strEmpPunchdtl_D = Create_RandomTableName() & "_emppunchdtl_D"
                    ' Punches not claimed by a night shift are reduced to the earliest punch per
                    ' employee and date. That punch then decides which auto shift starts that day.
                    cmd.CommandText = "select emp_id,indate,min(att_punchrecdate) as in_time into " & strEmpPunchdtl_D & " from " & strEmpPunchdtl & " where cdate(att_punchrecdate) not in (select cdate(in_time) from  " & strNightShift & " where " & strNightShift & ".emp_id=" & strEmpPunchdtl & ".emp_id) group by emp_id,indate "
                    cmd.ExecuteNonQuery()
                    strAutoDayShift = Create_RandomTableName() & "_auto_dayshift"
                    ' An earliest punch falling inside any candidate shift's start window, day or
                    ' night, selects that shift. Night-claimed times are excluded again so one
                    ' punch never decides two shifts.
                    cmd.CommandText = "select distinct b.emp_id,b.Indate,b.in_time,a.master_id,a.shift_status into " & strAutoDayShift & " from " & strAutoShift & " a inner join " & strEmpPunchdtl_D & " b on a.employee_id=b.emp_id and (cdate(b.in_time)>=cdate((format(b.in_time,'yyyy/MM/dd') &' '& format(a.time_from,'Short Time')) ) and cdate(b.in_time)<=cdate((format(b.in_time,'yyyy/MM/dd') &' '& format(a.time_till,'Short Time')) )) where cdate(b.in_time) not in (select cdate(in_time) from  " & strNightShift & " where " & strNightShift & ".emp_id=b.emp_id) order by b.emp_id"
                    cmd.ExecuteNonQuery()
                    ' Night-claimed punches take the night shift and that night's Indate, which
                    ' moves early-morning punches back to the previous date.
                    cmd.CommandText = "update " & strEmpPunchdtl & " inner join " & strNightShift & " on " & strNightShift & ".emp_id=" & strEmpPunchdtl & ".emp_id and " & strNightShift & ".in_time=" & strEmpPunchdtl & ".att_punchrecdate   set " & strEmpPunchdtl & ".shift_id=" & strNightShift & ".master_id," & strEmpPunchdtl & ".Indate=" & strNightShift & ".Indate "
                    cmd.ExecuteNonQuery()
                    ' The other punches sharing a night's Indate take the same shift, so every
                    ' punch of that working date carries one shift id.
                    cmd.CommandText = "update " & strEmpPunchdtl & " inner join " & strNightShift & " on " & strNightShift & ".emp_id=" & strEmpPunchdtl & ".emp_id and " & strNightShift & ".Indate=" & strEmpPunchdtl & ".Indate   set " & strEmpPunchdtl & ".shift_id=" & strNightShift & ".master_id"
                    cmd.ExecuteNonQuery()
                    ' Day-shift choices are applied by date; where a night shift also set that
                    ' date, this later update wins.
                    cmd.CommandText = "update " & strEmpPunchdtl & " inner join " & strAutoDayShift & " on " & strAutoDayShift & ".emp_id=" & strEmpPunchdtl & ".emp_id and " & strAutoDayShift & ".Indate=" & strEmpPunchdtl & ".Indate   set " & strEmpPunchdtl & ".shift_id=" & strAutoDayShift & ".master_id"
                    cmd.ExecuteNonQuery()
                    ' Punches that still have no shift after the schedule, default and auto passes
                    ' are discarded. They take no further part in pairing or minutes.
                    cmd.CommandText = "delete from " & strEmpPunchdtl & " where (shift_id=0 or shift_id is null)"
                    cmd.ExecuteNonQuery()

                    ' On any employee and working date with an odd number of punches, a copy of
                    ' the latest punch is added, tagged 'Manual', so every day has an even count.
                    ' Example: 09:00, 13:00 and 18:00 gain a second 18:00 and pair as 09:00 to
                    ' 13:00 and 18:00 to 18:00. Rows with null Indate count 0 and are left alone.
                    cmd.CommandText = "insert into  " & strEmpPunchdtl & "  (emp_id,punch_month,Indate,Att_punchrecdate,Dev_id,Punch_RawDate,punch_tag,Aprved_tag,card_number,comp_id,dev_location,apl_userid,Att_Punchdowndate,dev_direction,dev_verify,shift_id,remarks,row_order) select distinct a.Emp_id,max(a.punch_month) as punch_month ,a.Indate, max(a.att_punchrecdate) as att_punchrecdate ,max(a.Dev_id) as Dev_id,max(a.Punch_RawDate) as Punch_RawDate,'Manual' as punch_tag,'A' as Aprved_Tag,max(a.card_number) as card_number,0 as comp_id,max(a.dev_location) as dev_location,max(a.apl_userid) as apl_userid ,max(a.att_punchdowndate) as att_punchdowndate ,max(a.dev_direction) as dev_direction ,max(a.dev_verify) as Dev_verify,max(shift_id) as shift_id,'' as remarks,0 as row_order from  " & strEmpPunchdtl & "  a GROUP BY  a.Indate,a.emp_id having COUNT(a.Indate) mod 2=1 ORDER BY max(a.att_punchrecdate) "
                    cmd.ExecuteNonQuery()
                    ' Take comp_id from the employees file.
                    cmd.CommandText = "update " & strEmpPunchdtl & " inner join employees on [employees].[employee_id]=[" & strEmpPunchdtl & "].[emp_id] set [" & strEmpPunchdtl & "].[comp_id] =[employees].[comp_id]"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "select * from " & strEmpPunchdtl & " order by emp_id, att_punchrecdate"
                    InitializeDataAdapter(cmd, "ACCESS")
                    dtAll = New DataTable
                    AccessDataAdapter.Fill(dtAll)
                    count = 0
                    ' Renumbers row_order per employee over all punches, including the added
                    ' copies, in the same look-ahead way.
                    For i = 0 To dtAll.Rows.Count - 1
                        Emp_Id1 = dtAll.Rows(i)("emp_id")
                        If i = dtAll.Rows.Count - 1 Then
                            dtAll.Rows(i)("row_order") = count + 1
                        Else
                            If Emp_Id1 = dtAll.Rows(i + 1)("emp_id") Then
                                count = count + 1
                                dtAll.Rows(i)("row_order") = count
                            Else
                                dtAll.Rows(i)("row_order") = count + 1
                                count = 0
                            End If
                        End If
                    Next

                    ' The renumbered rows are written back before the in/out pairing reads
                    ' row_order.
                    BlukInsert_Table(oleDbConn, cmd, dtAll, strEmpPunchdtl, "ACCESS", "")
                    strPunchRec = Create_RandomTableName() & "_punchrec"
                    ' Only punches whose shift_id exists in shift_master go on to pairing. sno
                    ' numbers them within each employee and working date by row_order.
                    cmd.CommandText = "select *, (select count(*) from  " & strEmpPunchdtl & " s where cdate(s.indate)=cdate(BB.indate) and row_order<=a.row_order and emp_id=a.emp_id   ) as sno into " & strPunchRec & "  from (select a.*,'' as punch_status from  " & strEmpPunchdtl & " a inner join shift_master b on a.shift_id=b.id) as BB  order by a.emp_id,a.row_order,a.att_punchrecdate"
                    cmd.ExecuteNonQuery()
                    ' In/out status comes from row_order parity. row_order runs across all of an
                    ' employee's days, but because every day now has an even count, each day's
                    ' first punch lands on an odd number and is marked 'I'.
                    cmd.CommandText = "update " & strPunchRec & " set punch_status=iif(row_order mod 2=1 ,'I' , 'O' ) "
                    cmd.ExecuteNonQuery()
                    ' Punches without a working date cannot be grouped into a day and are removed
                    ' before pairing.
                    cmd.CommandText = "delete from " & strPunchRec & " where indate is null"
                    cmd.ExecuteNonQuery()
                    strPunchData = Create_RandomTableName() & "_punch_data"
                    ' Pairs each 'I' punch with the 'O' punch whose sno is one higher on the same
                    ' employee and date. Example: sno 1 at 09:00 pairs with sno 2 at 13:00. When
                    ' no partner exists, out_time equals enter_time and the span is zero minutes.
                    cmd.CommandText = "select distinct  a.emp_id,a.punch_month,a.indate,a.att_punchrecdate as  enter_time,iif(isnull(c.att_punchrecdate),a.att_punchrecdate,c.att_punchrecdate) as  out_time,a.dev_id,a.punch_tag,a.aprved_tag,a.card_number,a.comp_id,a.dev_location,a.apl_userid,a.att_punchdowndate,a.dev_direction,a.dev_verify,a.punch_rawdate,a.sno,a.row_order,a.shift_id,a.remarks into  " & strPunchData & " from (( " & strPunchRec & " a inner join  " & strPunchRec & " b on (a.emp_id=b.emp_id and a.indate=b.indate and a.punch_status='I' and a.sno=b.sno)) left  join  " & strPunchRec & " c on (a.emp_id=c.emp_id and a.indate=c.indate and c.punch_status='O' and c.sno=(a.sno+1)))  order by a.emp_id,a.indate "
                    cmd.ExecuteNonQuery()

                    strEmpPunch = Create_RandomTableName() & "_emppunch"
                    ' Each pair becomes one span with its minutes, and work_status, I_half,
                    ' II_half and work_id all default to 1005 with day_status 'Full Day'. Later
                    ' steps only overwrite these defaults. Example: 09:00 to 13:00 gives 240 in
                    ' both minute columns.
                    cmd.CommandText = "select distinct a.*,DATEDIFF('n',a.enter_time,a.out_time) as Total_Minute,1005 as I_half,1005 as II_half,1005 as Work_status, DATEDIFF('n',a.enter_time,a.out_time) as Total_Min,b.shift_groupid,b.holiday_group,b.leave_group,1005 as work_id,'Full Day' as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute into " & strEmpPunch & "  from " & strPunchData & " a inner join  employees b on a.emp_id=b.employee_id  order by a.emp_id,enter_time "
                    cmd.ExecuteNonQuery()
                    ' From here on dt_End is the requested last day again; the widened bound was
                    ' only needed to collect punches.
                    dt_End = DateAdd(DateInterval.Day, -1, dt_End)
                    ' Spans on any holiday_master date in the range become 1003 for every
                    ' employee, matched by date alone. The holiday-group match comes further down.
                    cmd.CommandText = "update " & strEmpPunch & " inner join  holiday_master  on (cdate(" & strEmpPunch & ".Indate)=format(holiday_master.holiday_date,'yyyy/MM/dd') and cdate(holiday_master.holiday_date) between cdate('" & dt_Start & "')  and  cdate('" & dt_End & "') )  set work_status=1003,I_half= 1003,II_half= 1003 "
                    cmd.ExecuteNonQuery()
                    ' A span whose out time lies before its in time cannot be paired sensibly and
                    ' is dropped.
                    cmd.CommandText = "delete from " & strEmpPunch & " where total_minute<0 "
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "update " & strEmpPunch & " set total_minute=0 where work_status=1007 "
                    cmd.ExecuteNonQuery()
                    ' Leave entries this process generated earlier for the same month and year
                    ' (tag_type 'ATT') are removed for these employees. A rerun therefore replaces
                    ' them instead of adding a second set. The late-arrival rules insert them
                    ' again below.
                    cmd.CommandText = "delete emp_leave_entry.*  from emp_leave_entry  inner join " & strEmpId & "  on (emp_leave_entry.employee_id=" & strEmpId & ".emp_id and emp_leave_entry.tag_type='ATT' and emp_leave_entry.for_month=month('" & dt_Start & "') and emp_leave_entry.for_year=year('" & dt_Start & "'))"
                    cmd.ExecuteNonQuery()

                    strTempTableNum = Create_RandomTableName() & "_TempTBNum"
                    ' The num table supplies day offsets for expanding leave ranges. The join
                    ' below expects it to hold consecutive numbers starting at 0, at least as many
                    ' as the longest leave span.
                    cmd.CommandText = "create table  " & strTempTableNum & "(num number)"
                    cmd.ExecuteNonQuery()
                    Month_Calender(oleDbConn, cmd, New Date(Now.Year, 1, 1), New Date(Now.Year, 12, 31), strTempTableNum, "num", "N")
                    strDateTable = Create_RandomTableName() & "_DateTable"
                    ' Expands every leave entry into one row per day by adding offsets 0 to the
                    ' span length to leave_from. Example: leave on days 3 to 5 has a span of 2,
                    ' uses offsets 0, 1 and 2, and yields days 3, 4 and 5, each keeping the
                    ' original leave_till.
                    cmd.CommandText = "SELECT a.id, a.employee_id,a.leave_id,a.leave_status, dateadd('d',b.num,a.leave_from) as FromDate ,a.leave_till as ToDate into " & strDateTable & "  FROM (emp_leave_entry AS a  inner join " & strTempTableNum & " b on (b.num between 0 and datediff('d',a.leave_from,a.leave_till))) inner join " & strEmpId & " c on c.emp_id=a.employee_id "
                    cmd.ExecuteNonQuery()

                    strLeave_details = Create_RandomTableName() & "_Leave_details"
                    ' Leave days inside the range become day rows whose I_half, II_half and
                    ' work_id hold the leave_id and whose day_status holds leave_status. Times are
                    ' the leave day at midnight and minutes are 0.
                    cmd.CommandText = "SELECT   a.employee_id,FromDate AS punch_month,FromDate AS enter_time,FromDate AS out_time, 1 as dev_id,'Manual' as punch_tag,'A' as aprved_tag,b.card_no,b.comp_id,'' as dev_location,0 as apl_userid,FromDate AS att_punchdowndate,'IN/OUT' as dev_direction,'' as dev_verify,FromDate AS punch_rowdate,0 as sno,0 as row_order,0 as total_minute,leave_id as I_half,leave_id as II_half,1005 as work_status,0 as total_min,b.shift_groupid,b.holiday_group,b.leave_group,b.shift_id,leave_id as work_id,leave_status as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute  into  " & strLeave_details & " FROM " & strDateTable & " a inner join employees b on a.employee_id=b.employee_id where a.employee_id in (select * from " & strEmpId & ") and cdate(a.FromDate) between cdate('" & dt_Start & "') and cdate('" & dt_End & "')"
                    cmd.ExecuteNonQuery()

                    strTempLeave_Remove = Create_RandomTableName() & "_Leave_Remove"
                    ' Records the punch spans that fall on a leave day, so their times and shift
                    ' can be carried over onto the leave row after the spans themselves are
                    ' removed.
                    cmd.CommandText = "select employee_id,b.punch_month,b.indate,b.enter_time,b.out_time,b.shift_id into " & strTempLeave_Remove & " from " & strLeave_details & " a inner join " & strEmpPunch & " b on a.employee_id=b.emp_id and cdate(format(a.enter_time,'yyyy/MM/dd') ) =cdate(b.Indate)"
                    cmd.ExecuteNonQuery()
                    ' Spans on leave days are deleted by matching the employee id and working date
                    ' joined as text. A leave day then holds only its leave row.
                    cmd.CommandText = "delete from " & strEmpPunch & " where cstr(emp_id) &''& cstr(indate) in (select cstr(employee_id) &''& cdate(indate) from " & strTempLeave_Remove & ")"
                    cmd.ExecuteNonQuery()
                    ' Leave rows are added without Indate. They get it below when a span existed
                    ' that day, and otherwise from enter_time before the night aggregation.
                    cmd.CommandText = "insert into  " & strEmpPunch & "(emp_id,punch_month,enter_time,out_time,dev_id,punch_tag,aprved_tag,card_number,comp_id,dev_location,apl_userid,att_punchdowndate,dev_direction,dev_verify,punch_rawdate,sno,row_order,total_minute,i_half,ii_half,work_status,total_min,shift_groupid,holiday_group,leave_group,shift_id,work_id,day_status,shift_late_minute,shift_early_dep_minute,ot_minute)     select  employee_id as emp_id,punch_month,enter_time,out_time,dev_id,punch_tag,aprved_tag,card_no,comp_id,dev_location,apl_userid,att_punchdowndate,dev_direction,dev_verify,punch_rowdate,sno,row_order,total_minute,i_half,ii_half,work_status,total_min,shift_groupid,holiday_group,leave_group,shift_id,work_id,day_status,shift_late_minute,shift_early_dep_minute,ot_minute   from " & strLeave_details & " "
                    cmd.ExecuteNonQuery()
                    strTempLeave_Remove_A = Create_RandomTableName() & "_Leave_Remove_A"
                    ' Collapses the removed spans to one per employee and date: the earliest in,
                    ' the latest out, and the shift.
                    cmd.CommandText = "select a.employee_id,a.punch_month,a.indate,min(a.enter_time) as enter_time,max(a.out_time) as out_time,a.shift_id into " & strTempLeave_Remove_A & "  from " & strTempLeave_Remove & " a group by a.employee_id,a.punch_month,a.indate,a.shift_id "
                    cmd.ExecuteNonQuery()
                    ' A leave row whose date matches a removed span's in-date takes that span's
                    ' working date, times and shift. A leave day with punches therefore keeps the
                    ' real in/out times while its codes stay as leave.
                    cmd.CommandText = "update " & strEmpPunch & "  inner join " & strTempLeave_Remove_A & " on  " & strTempLeave_Remove_A & ".employee_id=" & strEmpPunch & ".emp_id and cdate(format(" & strTempLeave_Remove_A & ".enter_time,'yyyy/MM/dd') )=cdate(" & strEmpPunch & ".enter_time)       set " & strEmpPunch & ".indate=" & strTempLeave_Remove_A & ".indate, " & strEmpPunch & ".enter_time=" & strTempLeave_Remove_A & ".enter_time, " & strEmpPunch & ".out_time=" & strTempLeave_Remove_A & ".out_time," & strEmpPunch & ".shift_id=" & strTempLeave_Remove_A & ".shift_id    "
                    cmd.ExecuteNonQuery()

                    strTempDays = Create_RandomTableName() & "_tempDays"
                    cmd.CommandText = "create table " & strTempDays & "(Days datetime) "
                    cmd.ExecuteNonQuery()
                    ' The calendar for weekly offs, holidays and absent days runs from dt_Start to
                    ' one day past dt_End. Rows landing on that extra day are deleted before
                    ' anything is stored.
                    Month_Calender(oleDbConn, cmd, dt_Start, DateAdd(DateInterval.Day, 1, dt_End), strTempDays, "Days", "Y")
                    strweeklyoff = Create_RandomTableName() & "_Weeklyoff"
                    cmd.CommandText = "select distinct a.employee_id,a.category_id,b.first_weekly_off into " & strweeklyoff & " from employees a inner join category_master_tra b on a.category_id=b.id where a.employee_id in (select * from " & strEmpId & ")"
                    cmd.ExecuteNonQuery()

                    strWeekly_Days = Create_RandomTableName() & "_Weekly_Days"
                    ' Every calendar day whose weekday name, as Format 'dddd' produces it, equals
                    ' the category's first_weekly_off text becomes a 1001 weekly-off day for that
                    ' employee. The text must match Format's output exactly.
                    cmd.CommandText = "select distinct b.employee_id, days,format(days,'dddd') as day_name,format(days,'ww') as week_no,1001 as weeklyoff_status into " & strWeekly_Days & " from " & strTempDays & " a , " & strweeklyoff & " b  where  format(days,'dddd') =b.first_weekly_off "
                    cmd.ExecuteNonQuery()
                    ' Existing rows on a first weekly-off day are recoded 1001 in every status
                    ' column. Only rows with a working date are touched, so leave rows still
                    ' lacking Indate keep their codes.
                    cmd.CommandText = "update " & strEmpPunch & "   inner join " & strWeekly_Days & "  on " & strEmpPunch & ".emp_id=" & strWeekly_Days & ".employee_id and cdate(" & strWeekly_Days & ".days)= iif(isnull(" & strEmpPunch & ".Indate), " & strEmpPunch & ".punch_month,   cdate(" & strEmpPunch & ".Indate))         set " & strEmpPunch & ".I_half=" & strWeekly_Days & ".weeklyoff_status," & strEmpPunch & ".II_half=" & strWeekly_Days & ".weeklyoff_status," & strEmpPunch & ".work_status=" & strWeekly_Days & ".weeklyoff_status," & strEmpPunch & ".work_id=" & strWeekly_Days & ".weeklyoff_status    where indate is not null "
                    cmd.ExecuteNonQuery()

                    ' A first weekly-off day with no row for the employee gets a filler row at
                    ' midnight, with zero minutes and the employee's shift.
                    cmd.CommandText = "insert into " & strEmpPunch & "(emp_id,punch_month,enter_time,out_time,dev_id,punch_tag,aprved_tag,card_number,comp_id,dev_location,apl_userid,att_punchdowndate,dev_direction,dev_verify,punch_rawdate,sno,row_order,total_minute,i_half,ii_half,work_status,total_min,shift_groupid,holiday_group,leave_group,shift_id,work_id,day_status,shift_late_minute,shift_early_dep_minute,ot_minute)  SELECT   a.employee_id,days AS punch_month,days AS enter_time,days AS out_time,1 as dev_id,'Manual' as punch_tag,'A' as aprved_tag,b.card_no,b.comp_id,'' as dev_location,0 as apl_userid,days AS att_punchdowndate,'IN/OUT' as dev_direction,'' as dev_verify,days AS punch_rowdate,0 as sno,0 as row_order,0 as total_minute,weeklyoff_status as I_half,weeklyoff_status as II_half,weeklyoff_status as work_status,0 as total_min,b.shift_groupid,b.holiday_group,b.leave_group,b.shift_id,weeklyoff_status as work_id,'Full Day' as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute  FROM  " & strWeekly_Days & " a inner join employees b on a.employee_id=b.employee_id where a.employee_id in(select * from " & strEmpId & ")    and cdate(a.days) between cdate('" & dt_Start & "') and cdate('" & dt_End & "')  and  cdate(a.days) not in (select iif(isnull(Indate),'1900-01-01',cdate(Indate)) from " & strEmpPunch & " where emp_id=a.employee_id and Indate is not null) "
                    cmd.ExecuteNonQuery()
                    strWeeklyoff1 = Create_RandomTableName() & "_Weeklyoff1"
                    ' Second weekly offs come from secondweeklyoff_tra rows valid at the
                    ' category's applicable_date. Each row names which occurrence of the weekday
                    ' (weekday_no) is off and with what day_status.
                    cmd.CommandText = "select distinct a.employee_id,a.category_id,b.second_weekly_off,weekday_no,day_status  into " & strWeeklyoff1 & " from (( employees a inner join category_master_tra b on a.category_id=b.id) inner join secondweeklyoff_tra c on (c.category_id=b.id and b.applicable_date=c.date_apply)) inner join " & strEmpId & " d on a.employee_id=d.emp_id "
                    cmd.ExecuteNonQuery()
                    strWeeklyoff_A = Create_RandomTableName() & "_Weeklyoff_A"
                    cmd.CommandText = "select distinct category_id,second_weekly_off into " & strWeeklyoff_A & " from " & strWeeklyoff1 & " "
                    cmd.ExecuteNonQuery()
                    strWeeklyoff_B = Create_RandomTableName() & "_Weeklyoff_B"
                    ' Numbers each occurrence of a second-weekly-off weekday within the calendar
                    ' by counting same-name days with an equal or smaller day of month. A union
                    ' adds the last occurrence a second time with weekday_no 100. Example: that
                    ' weekday on days 2, 9, 16, 23 and 30 gets 1 to 5, and day 30 also gets 100,
                    ' so a configured 100 selects the last occurrence.
                    cmd.CommandText = "select M.* into " & strWeeklyoff_B & " from (select distinct b.category_id,a.days, format(a.days,'dddd') as day_name,(select count(*) from " & strWeeklyoff_A & " x inner join  " & strTempDays & " y on format(y.days,'dddd') =x.second_weekly_off   where x.category_id=b.category_id and day(y.days)<=day(a.days) ) as weekday_no    from " & strTempDays & " a inner join " & strWeeklyoff_A & " b on  format(a.days,'dddd') =b.second_weekly_off Union select b.category_id,max(a.Days) as days, b.second_weekly_off as day_name,100 as weekday_no from " & strTempDays & " a inner join " & strWeeklyoff_A & " b on  format(a.days,'dddd')=b.second_weekly_off group by b.category_id,b.second_weekly_off) as M "
                    cmd.ExecuteNonQuery()
                    strWeeklyoff_C = Create_RandomTableName() & "_Weeklyoff_C"
                    ' Joins each employee's configured occurrence numbers to the dates computed
                    ' for the category, yielding their second weekly-off dates.
                    cmd.CommandText = "select distinct a.employee_id,b.category_id,a.second_weekly_off,a.weekday_no,a.day_status,b.days into " & strWeeklyoff_C & " from " & strWeeklyoff1 & " a inner join " & strWeeklyoff_B & " b on  a.weekday_no=b.weekday_no and a.category_id=b.category_id "
                    cmd.ExecuteNonQuery()

                    strWeekly_Days1 = Create_RandomTableName() & "_Weekly_Days1"
                    ' Matched dates become 1002 rows, keeping the configured day_status, for
                    ' example half or full.
                    cmd.CommandText = "select distinct b.employee_id, a.days, format(a.days,'dddd') as day_name,format(a.days,'ww') as week_no,1002 as weeklyoff_status,day_status into " & strWeekly_Days1 & " from " & strTempDays & " a inner join " & strWeeklyoff_C & " b on  a.days=b.days  "
                    cmd.ExecuteNonQuery()

                    strWO2Schedule = Create_RandomTableName() & "_WO2_EmpSchedule"
                    ' Schedule entries in the range are shaped like the second-weekly-off rows,
                    ' with curr_shift_id in the weeklyoff_status column. The insert below depends
                    ' on this matching column order.
                    cmd.CommandText = "select employee_id,month_date as days,format(month_date,'dddd') as day_name ,format(month_date,'ww') as week_no,curr_shift_id as weeklyoff_status,'Full Day' as day_status into " & strWO2Schedule & " from emp_shift_schedule where cdate(month_date) between cdate('" & dt_Start & "') and cdate('" & dt_End & "')"
                    cmd.ExecuteNonQuery()
                    ' Removes a rule-based second-off row when its date appears anywhere in the
                    ' schedule extract and its employee appears anywhere in it. The schedule's own
                    ' 1002 rows then take over for those employees.
                    cmd.CommandText = "delete from " & strWeekly_Days1 & " where days in (select distinct days from " & strWO2Schedule & ") and employee_id in (select distinct employee_id from " & strWO2Schedule & ")"
                    cmd.ExecuteNonQuery()
                    ' Adds back only the schedule rows whose curr_shift_id is 1002. select *
                    ' relies on both tables having the same six columns in the same order.
                    cmd.CommandText = "insert into " & strWeekly_Days1 & " select * from " & strWO2Schedule & " where weeklyoff_status=1002"
                    cmd.ExecuteNonQuery()
                    ' Recodes existing rows on second weekly-off dates to 1002 and copies
                    ' day_status as well, so a half-day second off stays a half day.
                    cmd.CommandText = "update " & strEmpPunch & "  inner join  " & strWeekly_Days1 & " on   " & strEmpPunch & ".emp_id=" & strWeekly_Days1 & ".employee_id and  cdate(" & strWeekly_Days1 & ".days)= iif(isnull(" & strEmpPunch & ".Indate), " & strEmpPunch & ".punch_month,   cdate(" & strEmpPunch & ".Indate))      set I_half=" & strWeekly_Days1 & ".weeklyoff_status,II_half=" & strWeekly_Days1 & ".weeklyoff_status,work_status=" & strWeekly_Days1 & ".weeklyoff_status,work_id=" & strWeekly_Days1 & ".weeklyoff_status," & strEmpPunch & ".day_status=" & strWeekly_Days1 & ".day_status  where indate is not null "
                    cmd.ExecuteNonQuery()

                    ' Adds filler rows for second weekly-off dates on which the employee has no
                    ' row yet.
                    cmd.CommandText = "insert into " & strEmpPunch & "(emp_id,punch_month,enter_time,out_time,dev_id,punch_tag,aprved_tag,card_number,comp_id,dev_location,apl_userid,att_punchdowndate,dev_direction,dev_verify,punch_rawdate,sno,row_order,total_minute,i_half,ii_half,work_status,total_min,shift_groupid,holiday_group,leave_group,shift_id,work_id,day_status,shift_late_minute,shift_early_dep_minute,ot_minute)      SELECT  a.employee_id,days AS punch_month,days AS enter_time,days AS out_time,1 as dev_id,'Manual' as punch_tag,'A' as aprved_tag,b.card_no,b.comp_id,'' as dev_location,0 as apl_userid,days AS att_punchdowndate,'IN/OUT' as dev_direction,'' as dev_verify,days AS punch_rowdate,0 as sno,0 as row_order,0 as total_minute,weeklyoff_status as I_half,weeklyoff_status as II_half,weeklyoff_status as work_status,0 as total_min,b.shift_groupid,b.holiday_group,b.leave_group,b.shift_id,weeklyoff_status as work_id, day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute   FROM  " & strWeekly_Days1 & " a inner join employees b on a.employee_id=b.employee_id where a.employee_id in (select * from " & strEmpId & ")  and cdate(a.days) between cdate('" & dt_Start & "') and cdate('" & dt_End & "')  and cdate(a.days) not in (select R.indate from(select iif(isnull(indate),'1900-01-01', cdate(Indate)) as indate,emp_id from " & strEmpPunch & " where Indate is not null) as R  where R.emp_id=a.employee_id)"
                    cmd.ExecuteNonQuery()
                    strHoliday = Create_RandomTableName() & "_Holiday"
                    ' Holidays apply per holiday group here: only holiday_master dates linked to
                    ' the employee's holiday_group are listed.
                    cmd.CommandText = "select a.holiday_date as holidayDate,b.id as holidaygrp,c.employee_id into " & strHoliday & "  from (( holiday_master a inner join holidaygroup_master b on a.id=b.holiday_id ) inner join employees c on c.holiday_group=b.id ) inner join " & strEmpId & " d on c.employee_id=d.emp_id"
                    cmd.ExecuteNonQuery()
                    ' Existing rows on a group holiday become 1003. This also recodes weekly-off
                    ' rows, since it runs after them.
                    cmd.CommandText = "update  " & strEmpPunch & " inner join " & strHoliday & "  on " & strEmpPunch & ".emp_id=" & strHoliday & ".employee_id and cdate(" & strHoliday & ".holidayDate)=cdate(" & strEmpPunch & ".Indate) set  I_half=1003,II_half=1003,work_status=1003,work_id=1003  where indate is not null "
                    cmd.ExecuteNonQuery()
                    ' Holiday dates with no row for the employee get a 1003 filler row.
                    cmd.CommandText = "insert into  " & strEmpPunch & "(emp_id,punch_month,enter_time,out_time,dev_id,punch_tag,aprved_tag,card_number,comp_id,dev_location,apl_userid,att_punchdowndate,dev_direction,dev_verify,punch_rawdate,sno,row_order,total_minute,i_half,ii_half,work_status,total_min,shift_groupid,holiday_group,leave_group,shift_id,work_id,day_status,shift_late_minute,shift_early_dep_minute,ot_minute) SELECT   a.employee_id,holidayDate AS punch_month,holidayDate AS enter_time,holidayDate AS out_time,1 as dev_id,'Manual' as punch_tag,'A' as aprved_tag,b.card_no,b.comp_id,'' as dev_location,0 as apl_userid,holidayDate AS att_punchdowndate,'IN/OUT' as dev_direction,'' as dev_verify,holidayDate AS punch_rowdate,0 as sno,0 as row_order,0 as total_minute,1003 as I_half,1003 as II_half,1003 as work_status,0 as total_min,b.shift_groupid,b.holiday_group,b.leave_group,b.shift_id,1003 as work_id, 'Full Day' as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute  FROM    " & strHoliday & " a inner join employees b on a.employee_id=b.employee_id and a.holidaygrp=b.holiday_group where a.employee_id in (select * from " & strEmpId & ")   and cdate(a.holidayDate) between  cdate('" & dt_Start & "') and cdate('" & dt_End & "')  and cdate(a.holidayDate) not in (select R.indate from(select cdate(Indate) as indate,emp_id from " & strEmpPunch & " where Indate is not null) as R  where R.emp_id=a.employee_id)"
                    cmd.ExecuteNonQuery()
                    ' Every remaining date in the range with no row for the employee becomes a
                    ' 1004 filler. Its shift comes from the schedule entry with the same date,
                    ' otherwise from the employee's own shift. The day list is crossed with
                    ' existing rows, so only employees with at least one row get fillers, and the
                    ' schedule join compares only Format 'd' text before the iif checks the full
                    ' date.
                    cmd.CommandText = "insert into  " & strEmpPunch & "(emp_id,punch_month,enter_time,out_time,dev_id,punch_tag,aprved_tag,card_number,comp_id,dev_location,apl_userid,att_punchdowndate,dev_direction,dev_verify,punch_rawdate,sno,row_order,total_minute,i_half,ii_half,work_status,total_min,shift_groupid,holiday_group,leave_group,shift_id,work_id,day_status,shift_late_minute,shift_early_dep_minute,ot_minute)            select  M.emp_id, M.punch_month, M.enter_time, M.out_time,M.dev_id,M.punch_tag,M.aprved_tag,M.card_number,M.comp_id,M.dev_location,M.apl_userid, M.att_punchdowndate,M.dev_direction,M.dev_verify, M.punch_rawdate,M.sno,M.row_order,M.total_minute, 1004 as i_half,1004 as ii_half,1004 as work_status,0 as tot_min,M.shift_groupid,M.holiday_group,M.leave_group,  iif(format(M.enter_time,'yyyy/MM/dd')=format(c.month_date,'yyyy/MM/dd') , c.curr_shift_id , d.shift_id ) as shift_id,1004 as work_id,'Full Day' as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute  from (( select distinct b.emp_id, a.days as punch_month, a.days as enter_time, a.days as out_time,b.dev_id,'Manual' as punch_tag,'A' as aprved_tag,b.card_number,b.comp_id,'' as dev_location,0 as apl_userid, a.days as att_punchdowndate,'' as dev_direction,'' as dev_verify, a.days as punch_rawdate,0 as sno,0 as row_order,0 as total_minute, 1004 as i_half,1004 as ii_half,1004 as work_status,0 as tot_min,b.shift_groupid,b.holiday_group,b.leave_group, 1004 as work_id,'Full Day' as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute   from " & strTempDays & " a ,  " & strEmpPunch & " b               where cdate(format(a.days,'yyyy/MM/dd'))               not in   (select  iif(indate is null , cdate(format(enter_time,'yyyy/MM/dd')) , cdate(indate) )  from  " & strEmpPunch & " where emp_id=b.emp_id) and a.days between cdate('" & dt_Start & "') and cdate('" & dt_End & "') order by emp_id,days ) as M  left  join emp_shift_schedule c on (format(M.enter_time,'d')=format(c.month_date,'d') and M.emp_id=c.employee_id))   left  join employees d on M.emp_id=d.employee_id"
                    cmd.ExecuteNonQuery()
                    ' A schedule entry whose curr_shift_id is above 1000 overrides work_id on that
                    ' date, so codes placed in the schedule win over what was derived from
                    ' punches.
                    cmd.CommandText = "update " & strEmpPunch & "   inner join emp_shift_schedule on  (emp_shift_schedule.employee_id=" & strEmpPunch & ".emp_id and format(emp_shift_schedule.month_date,'yyyy/MM/dd')=format(" & strEmpPunch & ".enter_time,'yyyy/MM/dd') and emp_shift_schedule.curr_shift_id>1000)  set work_id= emp_shift_schedule.curr_shift_id"
                    cmd.ExecuteNonQuery()

                    ' Rows dated after the leaving date or before the joining date become 1007; a
                    ' stored 1900-01-01 means the date is not set and skips that check. Example:
                    ' left_date day 15 recodes day 20 to 1007, and the final true branch keeps
                    ' work_id otherwise.
                    cmd.CommandText = "update " & strEmpPunch & "   inner join employees on " & strEmpPunch & ".emp_id=employees.employee_id set work_id=switch(cdate(format(" & strEmpPunch & ".enter_time,'yyyy/MM/dd') )>cdate(format(employees.left_date,'yyyy/MM/dd') ) and (cdate(employees.left_date) <> cdate('1900-01-01'))  , 1007 ,cdate(format(" & strEmpPunch & ".enter_time,'yyyy/MM/dd'))< cdate(format(employees.join_date,'yyyy/MM/dd')) and (cdate(employees.join_date) <> cdate('1900-01-01')) , 1007 ,true, work_id)  "
                    cmd.ExecuteNonQuery()

                    ' punch_month is rebuilt as the first of its month from a month/01/year string
                    ' that CDate parses. Example: a date in month 3 becomes 3/01 of the same year.
                    cmd.CommandText = "update " & strEmpPunch & "  set punch_month=cdate(cstr(month(punch_month)) & '/01' & '/' + cstr(year(punch_month)))   "
                    cmd.ExecuteNonQuery()
                    ' comp_id is copied from employees again because filler rows above took it
                    ' from other sources.
                    cmd.CommandText = "update " & strEmpPunch & " inner join employees  on employees.employee_id=" & strEmpPunch & ".emp_id set " & strEmpPunch & ".comp_id=employees.comp_id  "
                    cmd.ExecuteNonQuery()
                    strDailyattFinal = Create_RandomTableName() & "_Daily_att"
                    ' Creates the daily result table from day-shift rows that are still 1005: one
                    ' row per employee, card and working date, with the earliest in, the latest
                    ' out and summed minutes. The column list fixes the layout that the select *
                    ' inserts below depend on.
                    cmd.CommandText = "select distinct cdate(max(a.indate)) as Att_month,a.emp_id,a.card_number , min(a.enter_time) as enter_time, max(a.out_time) as out_time, sum(a.total_min) as tot_min ,max(a.dev_id) as dev_id,max(a.punch_tag) as punch_tag,max(a.aprved_tag) as aprved_tag,max(a.apl_userid) as apl_userid ,max(a.comp_id) as comp_id,max(a.work_status) as work_status,'N' as continu_work,max(a.shift_groupid) as shift_groupid,  max(a.shift_id) as shift_id,0 as break_minute, sum(a.ot_minute) as ot_minute, max(a.shift_late_minute) as shift_late_minute ,max(a.shift_early_dep_minute) as early_dep_minute ,'NO' as apply_short_leave,'' as Remarks,max(a.work_id) as work_id,max(a.day_status) as day_status   into  " & strDailyattFinal & " from " & strEmpPunch & " a inner join shift_master b on (a.shift_id=b.id and b.shift_status='D' and work_id=1005)  group by a.emp_id,a.card_number, a.indate "
                    cmd.ExecuteNonQuery()
                    ' Rows still lacking a working date take the calendar date of their enter time
                    ' before the night and absent aggregations group by it.
                    cmd.CommandText = "update " & strEmpPunch & " set indate=format(enter_time,'Short Date') where indate is null"
                    cmd.ExecuteNonQuery()
                    strDailyattNight = Create_RandomTableName() & "_Daily_att_Night"
                    ' Night-shift rows still coded 1005 are aggregated the same way and with the
                    ' same column order, so they can be appended to the daily table unchanged.
                    cmd.CommandText = "select distinct cdate(max(a.indate)) as Att_month,a.emp_id,a.card_number, min(a.enter_time) as enter_time, max(a.out_time) as out_time, sum(a.total_min) as tot_min ,max(a.dev_id) as dev_id,max(a.punch_tag) as punch_tag,max(a.aprved_tag) as aprved_tag,max(a.apl_userid) as apl_userid ,max(a.comp_id) as comp_id,max(a.work_status) as work_status,'N' as continu_work,max(a.shift_groupid) as shift_groupid, max(a.shift_id) as shift_id,0 as break_minute, sum(a.ot_minute) as ot_minute, max(a.shift_late_minute) as shift_late_minute ,max(a.shift_early_dep_minute) as early_dep_minute ,'NO' as apply_short_leave,'' as Remarks,max(a.work_id) as work_id,max(a.day_status) as day_status  into " & strDailyattNight & " from " & strEmpPunch & " a inner join shift_master b on (a.shift_id=b.id  and b.shift_status='N' and work_id=1005)  group by a.emp_id,a.card_number,a.indate"
                    cmd.ExecuteNonQuery()

                    strTempCopy_1 = Create_RandomTableName() & "_cross2"
                    ' Builds absent candidates by crossing the calendar with every existing row:
                    ' code 1004, midnight times, zero minutes.
                    cmd.CommandText = "select distinct b.emp_id, b.punch_month,format(a.days,'Short Date') as indate, a.days as enter_time, a.days as out_time,b.dev_id,'Manual' as punch_tag,'A' as aprved_tag,b.card_number,b.comp_id,'' as dev_location,0 as apl_userid, a.days as att_punchdowndate,'' as dev_direction,'' as dev_verify, a.days as punch_rawdate,0 as sno,0 as row_order,0 as total_minute,1004 as i_half,1004 as ii_half,1004 as work_status,0 as total_min,b.shift_groupid,b.holiday_group,b.leave_group,b.shift_id,1004 as work_id,'Full Day' as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute into " & strTempCopy_1 & "  from " & strTempDays & " a, " & strEmpPunch & " b "
                    cmd.ExecuteNonQuery()
                    ' Only candidates whose employee and date have no row yet are appended. This
                    ' covers dates the earlier filler missed, such as the extra calendar day.
                    cmd.CommandText = "insert into  " & strEmpPunch & "(emp_id,punch_month,indate,enter_time,out_time,dev_id,punch_tag,aprved_tag,card_number,comp_id,dev_location,apl_userid,att_punchdowndate,dev_direction,dev_verify,punch_rawdate,sno,row_order,total_minute,i_half,ii_half,work_status,total_min,shift_groupid,holiday_group,leave_group,shift_id,work_id,day_status,shift_late_minute,shift_early_dep_minute,ot_minute)     select * from " & strTempCopy_1 & " a where not exists (select b.* from " & strEmpPunch & " b where  cdate(a.indate)=cdate(b.indate) and a.emp_id=b.emp_id)"
                    cmd.ExecuteNonQuery()
                    strDailyattAbsent = Create_RandomTableName() & "_Daily_att_absent"
                    ' Everything not 1005 (offs, holidays, leave, absences and dates outside
                    ' employment) is aggregated per employee and date. Rows whose shift_id is 1001
                    ' or 1002 match every shift_master row, and the grouping collapses those
                    ' repeats.
                    cmd.CommandText = "select distinct cdate(max(a.indate)) as Att_month,a.emp_id,a.card_number, min(a.enter_time) as enter_time, max(a.out_time) as out_time, sum(a.total_min) as tot_min ,max(a.dev_id) as dev_id,max(a.punch_tag) as punch_tag,max(a.aprved_tag) as aprved_tag,max(a.apl_userid) as apl_userid ,max(a.comp_id) as comp_id,max(a.work_status) as work_status,'N' as continu_work,max(a.shift_groupid) as shift_groupid, max(a.shift_id) as shift_id,0 as break_minute, sum(a.ot_minute) as ot_minute, max(a.shift_late_minute) as shift_late_minute ,max(a.shift_early_dep_minute) as early_dep_minute ,'NO' as apply_short_leave,'' as Remarks,max(a.work_id) as work_id,max(a.day_status) as day_status  into " & strDailyattAbsent & " from " & strEmpPunch & " a inner join shift_master b on ((a.shift_id=b.id or a.shift_id=1001 or a.shift_id=1002)  and a.work_id<>1005 )  group by a.emp_id,a.card_number,a.indate"
                    cmd.ExecuteNonQuery()
                    ' Both appends use select *, so the absent and night tables must keep exactly
                    ' the column order of the daily table.
                    cmd.CommandText = "insert into " & strDailyattFinal & " select * from " & strDailyattAbsent & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "insert into " & strDailyattFinal & " select * from " & strDailyattNight & ""
                    cmd.ExecuteNonQuery()
                    ' An employee's SpecialHolidayEntry rows mark matching dates as 1003 after
                    ' aggregation, whatever code they had.
                    cmd.CommandText = "update (" & strDailyattFinal & "  a inner join SpecialHolidayEntry b on (a.emp_id=b.employee_id)) inner join holiday_master c on (b.holiday_id=c.id)  set a.work_status=1003,a.work_id=1003 where cdate(a.Att_month)=cdate(c.holiday_date)"
                    cmd.ExecuteNonQuery()
                    ' tot_min becomes the span from first in to last out, which replaces the
                    ' summed pair minutes. Example: 09:00 to 13:00 and 14:00 to 18:00 summed to
                    ' 480 and become 540; the break rules below subtract the gaps.
                    cmd.CommandText = "update " & strDailyattFinal & " set  tot_min=datediff('n',enter_time,out_time)"
                    cmd.ExecuteNonQuery()
                    strabsent_before = Create_RandomTableName() & "_absent_before"
                    ' For categories with rule 3 applied, selects weekly-off days (1001 or 1002)
                    ' whose previous day has a code outside 1003, 1005, 1006 and 1007.
                    cmd.CommandText = "select distinct b.* into " & strabsent_before & "  from (((" & strDailyattFinal & "  a inner join " & strDailyattFinal & " b on (a.emp_id=b.emp_id and b.work_id in (1001,1002))) inner join employees c on b.emp_id=c.employee_id) inner join category_master_tra d on (c.category_id=d.id and d.rule_id=3 and d.applied=1 )) where  cdate(format(b.enter_time,'Short Date'))=dateadd('d',1,cdate(format(a.enter_time,'Short Date')) ) and a.work_id not in (1003,1005,1006,1007)"
                    cmd.ExecuteNonQuery()
                    strAbsent_after = Create_RandomTableName() & "_absent_after"
                    ' Same test against the following day. Only weekly-off days found in both
                    ' lists are sandwiched on both sides.
                    cmd.CommandText = "select distinct b.* into " & strAbsent_after & "  from (((" & strDailyattFinal & "  a inner join " & strDailyattFinal & " b on (a.emp_id=b.emp_id and b.work_id in (1001,1002))) inner join employees c on b.emp_id=c.employee_id) inner join category_master_tra d on (c.category_id=d.id and d.rule_id=3 and d.applied=1 )) where  cdate(format(b.enter_time,'Short Date'))=dateadd('d',-1,cdate(format(a.enter_time,'Short Date')) ) and a.work_id not in (1003,1005,1006,1007)"
                    cmd.ExecuteNonQuery()
                    strRule_3 = Create_RandomTableName() & "_Rule_3"
                    ' Joining the two lists on employee and date keeps only weekly-off days with
                    ' such a neighbour on each side. Example: 1004 before, 1001 on the day, a
                    ' leave code after.
                    cmd.CommandText = "select a.* into " & strRule_3 & " from " & strabsent_before & " a inner join " & strAbsent_after & " b on (a.emp_id=b.emp_id and a.att_month=b.att_month)  "
                    cmd.ExecuteNonQuery()
                    ' Those weekly-off days lose their status and count as absent (1004).
                    cmd.CommandText = "update " & strDailyattFinal & " inner join  " & strRule_3 & "  on (" & strRule_3 & ".emp_id=" & strDailyattFinal & ".emp_id and " & strRule_3 & ".enter_time=" & strDailyattFinal & ".enter_time) set " & strDailyattFinal & ".work_id=1004  "
                    cmd.ExecuteNonQuery()
                    strTempTable_H_before = Create_RandomTableName() & "_absent_before_H"
                    ' Rule 21 applies the same two-sided test to holidays (1003). Here the
                    ' neighbours must be outside 1001, 1002, 1005, 1006 and 1007.
                    cmd.CommandText = "select distinct b.* into " & strTempTable_H_before & "  from (((" & strDailyattFinal & "  a inner join " & strDailyattFinal & " b on (a.emp_id=b.emp_id and b.work_id =1003)) inner join employees c on b.emp_id=c.employee_id) inner join category_master_tra d on (c.category_id=d.id and d.rule_id=21 and d.applied=1 )) where  cdate(format(b.enter_time,'Short Date'))=dateadd('d',1,cdate(format(a.enter_time,'Short Date')) ) and a.work_id not in (1001,1002,1005,1006,1007)"
                    cmd.ExecuteNonQuery()
                    strTempTable_H_after = Create_RandomTableName() & "_absent_after_H"
                    cmd.CommandText = "select distinct b.* into " & strTempTable_H_after & "  from (((" & strDailyattFinal & "  a inner join " & strDailyattFinal & " b on (a.emp_id=b.emp_id and b.work_id =1003)) inner join employees c on b.emp_id=c.employee_id) inner join category_master_tra d on (c.category_id=d.id and d.rule_id=21 and d.applied=1 )) where  cdate(format(b.enter_time,'Short Date'))=dateadd('d',-1,cdate(format(a.enter_time,'Short Date')) ) and a.work_id not in (1001,1002,1005,1006,1007)"
                    cmd.ExecuteNonQuery()
                    strRule_21 = Create_RandomTableName() & "_Rule_21"
                    ' A holiday is demoted only when both its previous and its next day qualify,
                    ' found by joining the two lists on employee and date.
                    cmd.CommandText = "select a.* into " & strRule_21 & " from " & strTempTable_H_before & " a inner join " & strTempTable_H_after & " b on (a.emp_id=b.emp_id and a.att_month=b.att_month)"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "update " & strDailyattFinal & "  inner join " & strRule_21 & "  on " & strRule_21 & ".emp_id=" & strDailyattFinal & ".emp_id and " & strRule_21 & ".enter_time=" & strDailyattFinal & ".enter_time  set " & strDailyattFinal & ".work_id=1004  "
                    cmd.ExecuteNonQuery()

                    strpunchbreak = Create_RandomTableName() & "_punch_break"
                    ' Numbers each punch within its employee's working date by time, and keeps the
                    ' day of month of that date as Day_No for matching breaks.
                    cmd.CommandText = "select distinct punch_month,emp_id,att_punchrecdate, format(cdate(indate),'d') as Day_No,(select count(*) from " & strEmpPunchdtl & "  where emp_id=a.emp_id and indate=a.indate  and att_punchrecdate<=a.att_punchrecdate) as sno ,shift_id into " & strpunchbreak & " from  " & strEmpPunchdtl & " a order by emp_id,att_punchrecdate "
                    cmd.ExecuteNonQuery()
                    strRule_7 = Create_RandomTableName() & "_Rule_7"
                    ' For categories with rule 7 applied, each even punch (an out) is paired with
                    ' the next odd punch (an in), which gives the gaps spent away. Example:
                    ' positions 2 at 13:00 and 3 at 14:00 form one gap.
                    cmd.CommandText = "select distinct a.punch_month,a.emp_id,a.Day_No,a.att_punchrecdate as outtime,b.att_punchrecdate as intime,a.shift_id into " & strRule_7 & " from (( " & strpunchbreak & " a inner join " & strpunchbreak & " b on (a.emp_id=b.emp_id and a.Day_No=b.Day_No and a.sno mod 2=0 and b.sno mod 2=1 and b.sno>1 and a.sno+1=b.sno)) inner join employees c on b.emp_id=c.employee_id ) inner join category_master_tra d on (c.category_id=d.id and d.rule_id=7 and d.applied=1)  "
                    cmd.ExecuteNonQuery()
                    strBreak = Create_RandomTableName() & "_breakpunch"
                    ' Gaps are numbered per employee and day by their out time. tot_min is the gap
                    ' length, and final_min starts at 0 until the scheduled-break overlap is taken
                    ' off.
                    cmd.CommandText = "select (select count(*) from " & strRule_7 & "  where emp_id=a.emp_id and outtime<=a.outtime and day_no=a.day_no) as sno,*,DATEDIFF('n',outtime,intime) as tot_min,0 as final_min into " & strBreak & "  from  " & strRule_7 & " a "
                    cmd.ExecuteNonQuery()
                    strTempBreak = Create_RandomTableName() & "_breakshift_A"
                    ' For categories with rule 20 applied, the shift's scheduled breaks are placed
                    ' on each day's date. On a night shift, a break whose time of day is earlier
                    ' than shift_start moves to the next day. Example: shift start 22:00 and break
                    ' 02:00 to 02:30 on day 5 become day 6 02:00 to 02:30.
                    cmd.CommandText = "select distinct att.emp_id,a.sno,a.shift_id,day(att.att_month) as day_no,a.name,a.total_minute,a.applicable_month,iif((e.shift_status='N' and (format(a.start_time,'Short Time')<format(e.shift_start,'Short Time') )),cdate((format(dateadd('d',1,att.att_month),'Short Date') &' '& format(a.start_time,'Short Time'))),cdate((format(att.att_month,'Short Date') &' '& format(a.start_time,'Short Time')))  ) as start_time,iif((e.shift_status='N' and (format(a.start_time,'Short Time')<format(e.shift_start,'Short Time') )), cdate((format(dateadd('d',1,att.att_month),'Short Date') &' '& format(a.end_time,'Short Time'))),cdate((format(att.att_month,'Short Date') &' '& format(a.end_time,'Short Time'))) ) as end_time  into " & strTempBreak & " from (((shiftbreak_dtl a inner join " & strDailyattFinal & " att on a.shift_id=att.shift_id ) inner join shift_master e on a.shift_id=e.id) inner join employees c on att.emp_id=c.employee_id) inner join category_master_tra d on (c.category_id=d.id and d.rule_id=20 and d.applied=1)"
                    cmd.ExecuteNonQuery()
                    strBreakshift = Create_RandomTableName() & "_breakshift"
                    ' Minutes of each scheduled break that fall inside the day's in/out span. The
                    ' first true case wins: leaving mid-break counts from break start to out,
                    ' arriving mid-break counts from in to break end, and covering the whole break
                    ' counts its full length. Example: break 13:00 to 13:30 with out at 13:10
                    ' gives 10. Breaks that neither start nor end strictly inside the span are not
                    ' joined.
                    cmd.CommandText = "select a.emp_id,a.sno,a.shift_id,a.day_no,a.name,a.total_minute as brk_min,a.applicable_month,a.start_time,a.end_time,b.enter_time,b.out_time,switch (b.out_time<a.end_time,datediff('n',a.start_time,b.out_time), b.enter_time>a.start_time,datediff('n',b.enter_time,a.end_time), (b.enter_time<a.start_time and b.out_time>a.end_time),a.total_minute) as total_minute into " & strBreakshift & " from " & strTempBreak & "  a inner join " & strDailyattFinal & " b on a.emp_id=b.emp_id and a.day_no=day(b.att_month) and ((a.start_time>b.enter_time and a.start_time<b.out_time) or (a.end_time>b.enter_time and a.end_time<b.out_time))"
                    cmd.ExecuteNonQuery()

                    strNightShiftouttime = Create_RandomTableName() & "_outtime"
                    ' Finds gaps whose out punch falls inside a scheduled break.
                    cmd.CommandText = "select distinct a.*,b.sno as shift_sno,b.start_time,b.end_time into " & strNightShiftouttime & " from " & strBreak & " a inner join " & strBreakshift & " b on (a.shift_id=b.shift_id and clng(a.day_no)=clng(b.day_no)) where cdate(a.outtime)>=cdate(b.start_time) and cdate(a.outtime)<=cdate(b.end_time) "
                    cmd.ExecuteNonQuery()

                    strNightShiftouttime_Final = Create_RandomTableName() & "_outtime_final"
                    ' For those gaps, f_min is the part of the gap that lies inside the scheduled
                    ' break: from the out punch to the break's end.
                    cmd.CommandText = "select distinct a.*,DATEDIFF('n', a.outtime,b.end_time) as f_min into " & strNightShiftouttime_Final & " from (" & strBreak & " a inner join " & strBreakshift & " b on (a.shift_id=b.shift_id  and a.emp_id=b.emp_id and clng(a.Day_No)=clng(b.Day_No) and a.sno=b.sno) ) inner join " & strNightShiftouttime & " c on (b.shift_id=c.shift_id and b.emp_id=c.emp_id  and b.sno=c.shift_sno  and clng(b.Day_No)=clng(c.Day_No) ) "
                    cmd.ExecuteNonQuery()

                    strDayShiftintime = Create_RandomTableName() & "_intime"
                    ' Finds gaps whose return punch falls inside a scheduled break.
                    cmd.CommandText = "select distinct a.*,b.sno as shift_sno,b.start_time,b.end_time  into " & strDayShiftintime & " from " & strBreak & " a inner join " & strBreakshift & " b on (a.shift_id=b.shift_id and clng(a.day_no)=clng(b.day_no)) where cdate(a.intime)>=cdate(b.start_time) and cdate(a.intime)<=cdate(b.end_time) "
                    cmd.ExecuteNonQuery()
                    strDayShiftintime_Final = Create_RandomTableName() & "_intime_final"
                    ' For those gaps, f_min is measured from the break's start to the return
                    ' punch.
                    cmd.CommandText = "select distinct a.*,DATEDIFF('n', b.start_time,a.intime) as f_min into " & strDayShiftintime_Final & " from ( " & strBreak & " a inner join " & strBreakshift & " b on (a.shift_id=b.shift_id and a.emp_id=b.emp_id and clng(a.Day_No)=clng(b.Day_No) and a.sno=b.sno)) inner join " & strDayShiftintime & " c on (b.shift_id=c.shift_id and b.emp_id=c.emp_id  and b.sno=c.shift_sno   and clng(b.Day_No)=clng(c.Day_No)) "
                    cmd.ExecuteNonQuery()
                    strCommonTime = Create_RandomTableName() & "_commontime"
                    ' Union merges both overlap lists and drops exact duplicates.
                    cmd.CommandText = "select M.* into " & strCommonTime & " from(select *  from " & strNightShiftouttime_Final & " union select * from " & strDayShiftintime_Final & ") as M  "
                    cmd.ExecuteNonQuery()
                    ' A gap's final_min is its length minus the part already inside a scheduled
                    ' break, so that part is not also removed by the scheduled-break subtraction.
                    ' Example: a gap from 13:10 to 13:50 against a 13:00 to 13:30 break gives 40 -
                    ' 20 = 20.
                    cmd.CommandText = "update " & strBreak & "  inner join " & strCommonTime & "  on " & strBreak & ".emp_id=" & strCommonTime & ".emp_id and " & strBreak & ".Day_No=" & strCommonTime & ".Day_No and " & strBreak & ".sno=" & strCommonTime & ".sno set " & strBreak & ".final_min=iif(isnull((" & strBreak & ".tot_min-" & strCommonTime & ".f_min)),0,(" & strBreak & ".tot_min-" & strCommonTime & ".f_min)) "
                    cmd.ExecuteNonQuery()
                    ' Gaps with no overlap keep their full length.
                    cmd.CommandText = "update " & strBreak & "  set final_min=tot_min where final_min=0 "
                    cmd.ExecuteNonQuery()
                    strTemp7and20 = Create_RandomTableName() & "_Rule_7_20"
                    ' Totals the gap minutes per employee, day and shift.
                    cmd.CommandText = "select emp_id,day_no,shift_id,SUM(final_min) as tot_break into " & strTemp7and20 & " from " & strBreak & " group by emp_id,day_no,shift_id  "
                    cmd.ExecuteNonQuery()
                    strTemp20 = Create_RandomTableName() & "_Rule_20"
                    ' Totals the scheduled-break minutes per employee, shift and day.
                    cmd.CommandText = "select emp_id,shift_id,day_no,SUM(total_minute) as tot_break into " & strTemp20 & " from " & strBreakshift & " group by emp_id,shift_id,day_no "
                    cmd.ExecuteNonQuery()
                    ' Gap minutes come off tot_min only when tot_min is at least as large, so
                    ' minutes never go negative here.
                    cmd.CommandText = "update " & strDailyattFinal & "   inner join " & strTemp7and20 & "  on " & strDailyattFinal & ".emp_id=" & strTemp7and20 & ".emp_id and format(" & strDailyattFinal & ".enter_time,'d')=" & strTemp7and20 & ".day_no and " & strDailyattFinal & ".tot_min>=" & strTemp7and20 & ".tot_break  set  " & strDailyattFinal & ".tot_min=" & strDailyattFinal & ".tot_min-" & strTemp7and20 & ".tot_break, break_minute=" & strTemp7and20 & ".tot_break "
                    cmd.ExecuteNonQuery()
                    ' Scheduled-break minutes come off in the same way. Where both subtractions
                    ' apply, break_minute keeps this second total.
                    cmd.CommandText = "update " & strDailyattFinal & "   inner join " & strTemp20 & "  on " & strDailyattFinal & ".emp_id=" & strTemp20 & ".emp_id and clng(format(" & strDailyattFinal & ".att_month,'d'))=clng(" & strTemp20 & ".day_no) and " & strDailyattFinal & ".tot_min>=" & strTemp20 & ".tot_break  set  " & strDailyattFinal & ".tot_min=" & strDailyattFinal & ".tot_min-" & strTemp20 & ".tot_break, break_minute=" & strTemp20 & ".tot_break "
                    cmd.ExecuteNonQuery()
                    strShift_Late_Early = Create_RandomTableName() & "_Shift_Late_Early"
                    ' Late is shift_start to enter time, compared as times of day: positive means
                    ' late, negative means early arrival. Early departure is out time to
                    ' shift_end: positive means left early. Example: shift 09:00 to 18:00 with in
                    ' at 09:12 and out at 17:50 gives 12 and 10. A night shift whose out lies on
                    ' the same date as its in is measured to the next day's shift_end.
                    cmd.CommandText = "select distinct b.emp_id,b.enter_time,b.out_time,cdate(format(b.enter_time,'Short Date') &' '& format(a.shift_start,'Short Time')) as shift_start, cdate(format(b.out_time,'Short Date') &' '& format(a.shift_end,'Short Time') ) as shift_end,  datediff('n',cdate(format(a.shift_start,'Short Time')),cdate(format(b.enter_time,'Short Time'))) as Shift_Late, iif(a.shift_status = 'D' , datediff('n',cdate(format(b.out_time,'Short Time')),cdate(format(a.shift_end,'Short Time') ))  ,iif(datediff('d',enter_time,out_time) = 1 , datediff('n',cdate(format(b.out_time,'Short Time')),cdate(format(a.shift_end,'Short Time') ))   , datediff('n',b.out_time,cdate(format(dateadd('d',1,b.out_time),'Short Date') &' '& format(a.shift_end,'Short Time'))) )) as Shift_early,c.category_id  into " & strShift_Late_Early & "     from (( shift_master a inner join " & strDailyattFinal & " b on (a.id=b.shift_id  and (b.work_id=1005 or b.work_id=1001 or b.work_id=1002 or b.work_id=1003))  ) inner join employees c on c.employee_id=b.emp_id ) inner join  category_master_tra d on d.id=c.category_id  order by b.emp_id "
                    cmd.ExecuteNonQuery()
                    ' shift_late_minute is stored only beyond the category thresholds: later than
                    ' rule 12 or earlier than minus rule 5. Example: with rule 12 = 10, a late of
                    ' 15 is stored. Rows are matched by day of month only.
                    cmd.CommandText = "update (" & strDailyattFinal & "  inner join  " & strShift_Late_Early & "   on  (" & strShift_Late_Early & ".emp_id=" & strDailyattFinal & ".emp_id and day(" & strShift_Late_Early & ".enter_time)=day(" & strDailyattFinal & ".att_month)))  inner join  category_master_tra  on (category_master_tra.id=" & strShift_Late_Early & ".category_id and ((category_master_tra.rule_id=12 and " & strShift_Late_Early & ".Shift_Late>category_master_tra.time_value) or (category_master_tra.rule_id=5 and " & strShift_Late_Early & ".Shift_Late<-(category_master_tra.time_value))))  set " & strDailyattFinal & ".shift_late_minute=" & strShift_Late_Early & ".Shift_Late  "
                    cmd.ExecuteNonQuery()

                    ' early_dep_minute is stored likewise: beyond rule 13 for leaving early, or
                    ' below minus rule 6 for staying late.
                    cmd.CommandText = "update (" & strDailyattFinal & "  inner join  " & strShift_Late_Early & "   on  (" & strShift_Late_Early & ".emp_id=" & strDailyattFinal & ".emp_id and day(" & strShift_Late_Early & ".enter_time)=day(" & strDailyattFinal & ".att_month)))  inner join  category_master_tra  on (category_master_tra.id=" & strShift_Late_Early & ".category_id and ((category_master_tra.rule_id=13 and " & strShift_Late_Early & ".Shift_early>category_master_tra.time_value) or (category_master_tra.rule_id=6 and " & strShift_Late_Early & ".Shift_early<-(category_master_tra.time_value))))  set " & strDailyattFinal & ".early_dep_minute=" & strShift_Late_Early & ".Shift_early  "
                    cmd.ExecuteNonQuery()
                    strTempShift_Ot_Late = Create_RandomTableName() & "_shiftOt_Late"
                    ' Overtime depends on the category rule. Rule 101 counts out time past
                    ' shift_end, rule 103 adds early-arrival and late-stay minutes, and any other
                    ' case counts tot_min minus shift_minute. Example: rule 101 with shift end
                    ' 18:00 and out 19:15 gives 75; rule 103 with late -10 and early departure -20
                    ' gives 30.
                    cmd.CommandText = "select distinct b.emp_id,b.enter_time,b.out_time,cdate(format(b.enter_time,'Short Date') &' '& format(a.shift_start,'Short Time')) as shift_start,iif(a.shift_status = 'D' , switch((rule_id=101 and applied=1) ,  datediff('n',cdate(format(a.shift_end,'Short Time') ),cdate(format(b.out_time,'Short Time'))) , (rule_id=103 and applied=1) , (iif(shift_late_minute<0 , -(shift_late_minute) , 0) + iif( early_dep_minute<0 ,-(early_dep_minute) , 0 )) ,true, (b.tot_min-a.shift_minute) )  , switch(datediff('d',enter_time,out_time) =1 ,  switch((rule_id=101 and applied=1) , datediff('n',cdate(format(a.shift_end,'Short Time') ),cdate(format(b.out_time,'Short Time'))) , (rule_id=103 and applied=1) , (iif(shift_late_minute<0 , -(shift_late_minute) , 0) + iif( early_dep_minute<0 ,-(early_dep_minute) , 0 )) ,true, (b.tot_min-a.shift_minute) )   ,true, switch ( (rule_id=101 and applied=1) ,  datediff('n',cdate(format(dateadd('d',1,b.out_time),'Short Date') &' '& format(a.shift_end,'Short Time') ),b.out_time) , (rule_id=103 and applied=1) ,  (iif(shift_late_minute<0 , -(shift_late_minute) , 0 )  + 0 )   ,true, (b.tot_min- a.shift_minute) ) )) as ot_minute,c.category_id  into " & strTempShift_Ot_Late & "  from(( shift_master a inner join " & strDailyattFinal & "  b on (a.id=b.shift_id  and (b.work_id=1005 or b.work_id=1001 or b.work_id=1002 or b.work_id=1003)))   inner join employees c on c.employee_id=b.emp_id)   inner join  category_master_tra d on (d.id=c.category_id and ((d.rule_id=101 and applied=1) or (d.rule_id=102 and applied=1) or (d.rule_id=103 and applied=1)))  order by b.emp_id  "
                    cmd.ExecuteNonQuery()
                    ' Overtime is stored only for employees with ot_alwd 'Yes' and only when it
                    ' reaches the rule-4 minimum. Example: with rule 4 = 30, 75 is kept and 20 is
                    ' not.
                    cmd.CommandText = "update ((" & strDailyattFinal & "    inner join     " & strTempShift_Ot_Late & " on (" & strTempShift_Ot_Late & ".emp_id=" & strDailyattFinal & ".emp_id and " & strTempShift_Ot_Late & ".enter_time=" & strDailyattFinal & ".enter_time  and " & strTempShift_Ot_Late & ".ot_minute>0)) inner join employees  on (employees.employee_id=" & strTempShift_Ot_Late & ".emp_id and employees.ot_alwd='Yes'))  inner join  category_master_tra  on (category_master_tra.id=" & strTempShift_Ot_Late & ".category_id and category_master_tra.rule_id=4 and " & strTempShift_Ot_Late & ".ot_minute>=category_master_tra.time_value)  set  " & strDailyattFinal & ".ot_minute=" & strTempShift_Ot_Late & ".ot_minute         "
                    cmd.ExecuteNonQuery()
                    ' Filler rows (midnight in and out, zero minutes) are cleared of any late,
                    ' early, overtime or break minutes picked up above.
                    cmd.CommandText = "update  " & strDailyattFinal & " set shift_late_minute=0,early_dep_minute=0,ot_minute=0,break_minute=0 where (format(enter_time,'Short Time')='00:00' and format(out_time,'Short Time')='00:00' and  tot_min=0)"
                    cmd.ExecuteNonQuery()

                    strTempTable16 = Create_RandomTableName() & "_Rule_16"
                    ' Rule 16 pairs the category's deduct_value with its rule-13 threshold, which
                    ' must be above 0.
                    cmd.CommandText = "select distinct b.employee_id as emp_id,a.deduct_value,d.time_value into " & strTempTable16 & "  from ( category_master_tra a inner join employees b on (a.id=b.category_id and (a.rule_id=16 and a.applied=1))) inner join category_master_tra d on (a.id=d.id and d.rule_id=13 and d.time_value>0)"
                    cmd.ExecuteNonQuery()
                    ' Leaving early beyond that threshold writes deduct_value as day_status and
                    ' marks the day 1004. Example: threshold 15 with 40 minutes early applies it.
                    cmd.CommandText = "update " & strDailyattFinal & "  inner join  " & strTempTable16 & "  on (" & strTempTable16 & ".emp_id=" & strDailyattFinal & ".emp_id and early_dep_minute > " & strTempTable16 & ".time_value)  set " & strDailyattFinal & ".day_status=" & strTempTable16 & ".deduct_value, " & strDailyattFinal & ".work_id=1004   "
                    cmd.ExecuteNonQuery()
                    strTempTable15 = Create_RandomTableName() & "_Rule_15"
                    ' Rule 15 pairs deduct_value with the rule-12 late threshold in the same way.
                    cmd.CommandText = "select distinct b.employee_id as emp_id,a.deduct_value,d.time_value into " & strTempTable15 & "  from ( category_master_tra a inner join employees b on (a.id=b.category_id and (a.rule_id=15 and a.applied=1))) inner join category_master_tra d on (a.id=d.id and d.rule_id=12 and d.time_value>0) "
                    cmd.ExecuteNonQuery()
                    ' Arriving late beyond it likewise sets day_status from deduct_value and
                    ' work_id 1004.
                    cmd.CommandText = "update " & strDailyattFinal & "  inner join  " & strTempTable15 & "  on (" & strTempTable15 & ".emp_id=" & strDailyattFinal & ".emp_id and shift_late_minute > " & strTempTable15 & ".time_value)  set " & strDailyattFinal & ".day_status=" & strTempTable15 & ".deduct_value, " & strDailyattFinal & ".work_id=1004   "
                    cmd.ExecuteNonQuery()

                    ' A 1005 day with fewer minutes than rule 9 becomes a full-day absence (1004,
                    ' 'Full Day').
                    cmd.CommandText = "update (" & strDailyattFinal & "   inner join employees  on (" & strDailyattFinal & ".emp_id=employees.employee_id and " & strDailyattFinal & ".work_id=1005  and  " & strDailyattFinal & ".tot_min>=0)) inner join  category_master_tra  on (category_master_tra.id=employees.category_id and category_master_tra.rule_id=9 and category_master_tra.time_value>0 ) set " & strDailyattFinal & ".day_status='Full Day'," & strDailyattFinal & ".work_id=1004  where  " & strDailyattFinal & ".tot_min<category_master_tra.time_value    "
                    cmd.ExecuteNonQuery()
                    ' A day still 1005 with fewer minutes than rule 8 becomes a half-day absence.
                    ' Because the rule-9 update ran first, with rule 9 = 240 and rule 8 = 420, 200
                    ' minutes is a full-day absence and 300 minutes is a half day.
                    cmd.CommandText = "update (" & strDailyattFinal & "   inner join employees  on (" & strDailyattFinal & ".emp_id=employees.employee_id and " & strDailyattFinal & ".work_id=1005  and  " & strDailyattFinal & ".tot_min>=0)) inner join  category_master_tra  on (category_master_tra.id=employees.category_id and category_master_tra.rule_id=8 and category_master_tra.time_value>0 ) set " & strDailyattFinal & ".day_status='Half Day'," & strDailyattFinal & ".work_id=1004  where  " & strDailyattFinal & ".tot_min<category_master_tra.time_value    "
                    cmd.ExecuteNonQuery()
                    strWith_24A = Create_RandomTableName() & "_withDuplicate_24A"
                    ' Rule 24 acts on consecutive late days: it selects late days in the range for
                    ' categories whose rule-24 time_value is above 0.
                    cmd.CommandText = "select a.*,e.time_value,e.id as id,e.deduct_value into " & strWith_24A & " from ( " & strDailyattFinal & " a inner join employees d on a.emp_id=d.employee_id ) inner join category_master_tra e on (e.id=d.category_id and e.rule_id=24) where enter_time between cdate('" & dt_Start & "') and cdate('" & dt_End & "') and shift_late_minute>0 and e.time_value>0 order by enter_time  "
                    cmd.ExecuteNonQuery()
                    strWith_24 = Create_RandomTableName() & "_withDuplicate_24"
                    cmd.CommandText = "select att_month,emp_id,enter_time,work_id,time_value,id,deduct_value into " & strWith_24 & " from " & strWith_24A & " order by emp_id,att_month"
                    cmd.ExecuteNonQuery()
                    strDates_24 = Create_RandomTableName() & "_Dates_24"
                    ' Every row starts with tag 'Y'; the loop below marks 'N' on the rows that
                    ' complete a run.
                    cmd.CommandText = "SELECT a.emp_id,a.att_month, a.enter_time, a.work_id,a.time_value,a.id,a.deduct_value,'Y' as tag into " & strDates_24 & "  FROM " & strWith_24 & " a "
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "select * from " & strDates_24 & "  order by emp_id,att_month"
                    InitializeDataAdapter(cmd, "ACCESS")
                    dtAll = New DataTable
                    AccessDataAdapter.Fill(dtAll)
                    ' Each distinct time_value is processed separately, and rows of other values
                    ' are skipped as window starts.
                    dt = dtAll.DefaultView.ToTable(True, "time_value")
                    For j = 0 To dt.Rows.Count - 1
                        intTimeValue = dt.Rows(j)("time_value")
                        ' A row is flagged when the row time_value positions ahead belongs to the
                        ' same employee and lies exactly time_value days later, meaning time_value
                        ' + 1 late days in a row. After a hit, k1 jumps so the next window starts
                        ' after the flagged row. Example: time_value 3 with lates on days 1 to 4
                        ' flags day 4. The upper bound is fixed when the loop starts.
                        For k1 = 0 To dtAll.Rows.Count - (intTimeValue + 1)
                            Emp_Id1 = dtAll.Rows(k1)("emp_id")
                            indate = dtAll.Rows(k1)("att_month")
                            punchdatetime = dtAll.Rows(k1 + intTimeValue)("att_month")
                            totminutes = DateDiff(DateInterval.Day, indate, punchdatetime)
                            If intTimeValue <> dtAll.Rows(k1)("time_value") Then
                                Continue For
                            End If
                            If Emp_Id1 = dtAll.Rows(k1 + intTimeValue)("emp_id") And totminutes = intTimeValue Then
                                dtAll.Rows(k1 + intTimeValue)("tag") = "N"
                                k1 = k1 + intTimeValue
                            End If
                        Next
                    Next
                    ' Only the flagged rows are written back through BlukInsert_Table.
                    dtAll.DefaultView.RowFilter = "tag='N'"
                    BlukInsert_Table(oleDbConn, cmd, dtAll.DefaultView.ToTable, strDates_24, "ACCESS", "")

                    strRule_24 = Create_RandomTableName() & "_Rule_24"
                    ' Collapses the rule-24 table to distinct employee, in time and deduction kind
                    ' for the updates below.
                    cmd.CommandText = "select distinct emp_id,enter_time,deduct_value  into " & strRule_24 & " from " & strDates_24 & "  "
                    cmd.ExecuteNonQuery()
                    ' With deduct_value 'Absent', a matching day that is still 1005 becomes a
                    ' full-day absence.
                    cmd.CommandText = "update " & strDailyattFinal & " inner join " & strRule_24 & " on (" & strDailyattFinal & ".emp_id=" & strRule_24 & ".emp_id and " & strDailyattFinal & ".work_id=1005 and " & strDailyattFinal & ".enter_time=" & strRule_24 & ".enter_time and " & strRule_24 & ".deduct_value='Absent') set day_status='Full Day',work_id=1004  "
                    cmd.ExecuteNonQuery()
                    strTempTable_24 = Create_RandomTableName() & "_emp_leave_entry"
                    ' With deduct_value 'Leave', a one-day 'Full Day' leave entry is prepared with
                    ' the leave id of leave-group rule 1, with reason 'Late Arrival' and tag_type
                    ' 'ATT', so the cleanup at the start of the next run finds it. id starts as 0
                    ' and is assigned next.
                    cmd.CommandText = "select 0 as id  , b.employee_id,b.leave_group,c.leave_id,cdate(format(a.enter_time,'Short Date')) as leave_from,cdate(format(a.enter_time,'Short Date') ) as leave_till,'Full Day' as leave_status,1 as taken,'A' as is_approved,'Late Arrival' as reason,'' as remarks,'01/01/1900' as start_time,'01/01/1900' as end_time,'ATT' as tag_type,month('" & dt_Start & "') as for_month,year('" & dt_Start & "') as for_year into " & strTempTable_24 & " from ( " & strRule_24 & " a inner join employees b on (a.emp_id=b.employee_id and a.deduct_value='Leave')) inner join leavegroup_master_rules c on (c.leave_group=b.leave_group and c.rule_id=1 and c.applied=1) order by employee_id"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "select * from " & strTempTable_24 & ""
                    InitializeDataAdapter(cmd, "ACCESS")
                    dtAll = New DataTable
                    AccessDataAdapter.Fill(dtAll)
                    ' New ids continue from the table's current maximum, or from 0 when it is
                    ' empty. Example: a maximum of 57 gives new rows 58 and 59. The read happens
                    ' inside the transaction, so earlier inserts in this run are already counted.
                    cmd.CommandText = "select iif(isnull(max(id)),0,max(id)) from emp_leave_entry"
                    count = cmd.ExecuteScalar
                    For i = 0 To dtAll.Rows.Count - 1
                        count = count + 1
                        dtAll.Rows(i)("id") = count
                    Next
                    BlukInsert_Table(oleDbConn, cmd, dtAll, strTempTable_24, "ACCESS", "")
                    ' Column order of the prepared table must match this insert list, because it
                    ' uses select *.
                    cmd.CommandText = "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved,reason,remarks,start_time,end_time,tag_type,for_month,for_year) select * from " & strTempTable_24 & ""
                    cmd.ExecuteNonQuery()
                    ' The matching days take that leave id as work_id and stay 'Full Day'.
                    cmd.CommandText = "update (( " & strDailyattFinal & "     inner join " & strRule_24 & "  on (" & strDailyattFinal & ".emp_id=" & strRule_24 & ".emp_id and " & strDailyattFinal & ".work_id=1005 and " & strDailyattFinal & ".enter_time=" & strRule_24 & ".enter_time and " & strRule_24 & ".deduct_value='Leave')) inner join employees  on " & strDailyattFinal & ".emp_id=employees.employee_id ) inner join leavegroup_master_rules  on (leavegroup_master_rules.leave_group=employees.leave_group and leavegroup_master_rules.rule_id=1 and leavegroup_master_rules.applied=1)   set day_status='Full Day',work_id=leavegroup_master_rules.leave_id "
                    cmd.ExecuteNonQuery()

                    strWith_11 = Create_RandomTableName() & "_withDuplicate_11"
                    ' Rule 11 counts late days without requiring them to be consecutive.
                    cmd.CommandText = "select a.*,e.time_value,e.id as id,e.deduct_value ,'Y' as tag into " & strWith_11 & " from (" & strDailyattFinal & " a inner join employees d on a.emp_id=d.employee_id) inner join category_master_tra e on (e.id=d.category_id and  e.rule_id=11) where   cdate(enter_time) between cdate('" & dt_Start & "') and cdate('" & dt_End & "') and shift_late_minute>0 and e.time_value>0 order by enter_time "
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "select * from " & strWith_11 & "  order by emp_id,att_month"
                    InitializeDataAdapter(cmd, "ACCESS")
                    dtAll = New DataTable
                    AccessDataAdapter.Fill(dtAll)
                    dt = dtAll.DefaultView.ToTable(True, "time_value")
                    For j = 0 To dt.Rows.Count - 1
                        intTimeValue = dt.Rows(j)("time_value")
                        ' Same stepping as rule 24 but without the day-gap check. Every
                        ' (time_value + 1)th late row of an employee is flagged. Example:
                        ' time_value 3 with lates on days 2, 9, 15 and 20 flags day 20.
                        For k1 = 0 To dtAll.Rows.Count - (intTimeValue + 1)
                            Emp_Id1 = dtAll.Rows(k1)("emp_id")
                            indate = dtAll.Rows(k1)("att_month")
                            If intTimeValue <> dtAll.Rows(k1)("time_value") Then
                                Continue For
                            End If
                            If Emp_Id1 = dtAll.Rows(k1 + intTimeValue)("emp_id") Then
                                dtAll.Rows(k1 + intTimeValue)("tag") = "N"
                                k1 = k1 + intTimeValue
                            End If
                        Next
                    Next
                    dtAll.DefaultView.RowFilter = "tag='N'"
                    BlukInsert_Table(oleDbConn, cmd, dtAll.DefaultView.ToTable, strWith_11, "ACCESS", "")
                    strRule_11 = Create_RandomTableName() & "_Rule_11"
                    cmd.CommandText = "select  distinct emp_id,enter_time,deduct_value  into " & strRule_11 & "  from " & strWith_11 & ""
                    cmd.ExecuteNonQuery()
                    ' An 'Absent' deduction turns the flagged day into a full-day absence.
                    cmd.CommandText = "update " & strDailyattFinal & " inner join " & strRule_11 & "  on (" & strDailyattFinal & ".emp_id=" & strRule_11 & ".emp_id and " & strDailyattFinal & ".work_id=1005 and " & strDailyattFinal & ".enter_time=" & strRule_11 & ".enter_time  and " & strRule_11 & ".deduct_value='Absent') set day_status='Full Day',work_id=1004  "
                    cmd.ExecuteNonQuery()
                    strTempTable_11 = Create_RandomTableName() & "_emp_leave_entry1"
                    ' The leave variant uses the leave id of leave-group rule 2 rather than rule
                    ' 1.
                    cmd.CommandText = "select 0 as id  , b.employee_id,b.leave_group,c.leave_id,cdate(format(a.enter_time,'Short Date')) as leave_from,cdate(format(a.enter_time,'Short Date') ) as leave_till,'Full Day' as leave_status,1 as taken,'A' as is_approved,'Late Arrival' as reason,'' as remarks,'01/01/1900' as start_time,'01/01/1900' as end_time,'ATT' as tag_type,month('" & dt_Start & "') as for_month,year('" & dt_Start & "') as for_year into " & strTempTable_11 & " from ( " & strRule_11 & " a inner join employees b on (a.emp_id=b.employee_id and a.deduct_value='Leave')) inner join leavegroup_master_rules c on (c.leave_group=b.leave_group and c.rule_id=2 and c.applied=1) order by employee_id"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "select * from " & strTempTable_11 & ""
                    InitializeDataAdapter(cmd, "ACCESS")
                    dtAll = New DataTable
                    AccessDataAdapter.Fill(dtAll)
                    cmd.CommandText = "select iif(isnull(max(id)),0,max(id)) from emp_leave_entry"
                    ' Ids are allocated from the current maximum again, so they follow the rule-24
                    ' entries just inserted.
                    count = cmd.ExecuteScalar
                    For i = 0 To dtAll.Rows.Count - 1
                        count = count + 1
                        dtAll.Rows(i)("id") = count
                    Next
                    BlukInsert_Table(oleDbConn, cmd, dtAll, strTempTable_11, "ACCESS", "")
                    cmd.CommandText = "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved,reason,remarks,start_time,end_time,tag_type,for_month,for_year) select * from " & strTempTable_11 & ""
                    cmd.ExecuteNonQuery()
                    ' Flagged days take the rule-2 leave id as work_id, as a full day.
                    cmd.CommandText = "update (( " & strDailyattFinal & "     inner join " & strRule_11 & "  on (" & strDailyattFinal & ".emp_id=" & strRule_11 & ".emp_id and " & strDailyattFinal & ".work_id=1005 and " & strDailyattFinal & ".enter_time=" & strRule_11 & ".enter_time and " & strRule_11 & ".deduct_value='Leave')) inner join employees  on " & strDailyattFinal & ".emp_id=employees.employee_id ) inner join leavegroup_master_rules  on (leavegroup_master_rules.leave_group=employees.leave_group and leavegroup_master_rules.rule_id=2 and leavegroup_master_rules.applied=1)   set day_status='Full Day',work_id=leavegroup_master_rules.leave_id "
                    cmd.ExecuteNonQuery()
                    strWith_23A = Create_RandomTableName() & "_withDuplicate_23A"
                    ' Rule 23 repeats the consecutive-late test of rule 24 but deducts a half day.
                    cmd.CommandText = "select a.*,e.time_value,e.id as id,e.deduct_value into " & strWith_23A & " from ( " & strDailyattFinal & " a inner join employees d on a.emp_id=d.employee_id ) inner join category_master_tra e on (e.id=d.category_id and e.rule_id=23) where enter_time between cdate('" & dt_Start & "') and cdate('" & dt_End & "') and shift_late_minute>0 and e.time_value>0 order by enter_time  "
                    cmd.ExecuteNonQuery()
                    strWith_23 = Create_RandomTableName() & "_withDuplicate_23"
                    cmd.CommandText = "select att_month,emp_id,enter_time,work_id,time_value,id,deduct_value into " & strWith_23 & " from " & strWith_23A & " order by emp_id,att_month"
                    cmd.ExecuteNonQuery()
                    strDates_23 = Create_RandomTableName() & "_Dates_24"
                    cmd.CommandText = "SELECT a.emp_id,a.att_month, a.enter_time, a.work_id,a.time_value,a.id,a.deduct_value,'Y' as tag into " & strDates_23 & "  FROM " & strWith_23 & " a "
                    cmd.ExecuteNonQuery()

                    cmd.CommandText = "select * from " & strDates_23 & "  order by emp_id,att_month"
                    InitializeDataAdapter(cmd, "ACCESS")
                    dtAll = New DataTable
                    AccessDataAdapter.Fill(dtAll)
                    dt = dtAll.DefaultView.ToTable(True, "time_value")
                    For j = 0 To dt.Rows.Count - 1
                        intTimeValue = dt.Rows(j)("time_value")
                        ' Same consecutive-day stepping as rule 24, driven by each distinct
                        ' rule-23 time_value.
                        For k1 = 0 To dtAll.Rows.Count - (intTimeValue + 1)
                            Emp_Id1 = dtAll.Rows(k1)("emp_id")
                            indate = dtAll.Rows(k1)("att_month")
                            punchdatetime = dtAll.Rows(k1 + intTimeValue)("att_month")
                            totminutes = DateDiff(DateInterval.Day, indate, punchdatetime)
                            If intTimeValue <> dtAll.Rows(k1)("time_value") Then
                                Continue For
                            End If
                            If Emp_Id1 = dtAll.Rows(k1 + intTimeValue)("emp_id") And totminutes = intTimeValue Then
                                dtAll.Rows(k1 + intTimeValue)("tag") = "N"
                                k1 = k1 + intTimeValue
                            End If
                        Next
                    Next
                    dtAll.DefaultView.RowFilter = "tag='N'"
                    BlukInsert_Table(oleDbConn, cmd, dtAll.DefaultView.ToTable, strDates_23, "ACCESS", "")

                    strRule_23 = Create_RandomTableName() & "_Rule_23"
                    cmd.CommandText = "select distinct emp_id,enter_time,deduct_value  into " & strRule_23 & " from " & strDates_23 & "  "
                    cmd.ExecuteNonQuery()
                    ' An 'Absent' deduction makes the day a half-day absence (1004, 'Half Day').
                    cmd.CommandText = "update " & strDailyattFinal & " inner join " & strRule_23 & " on (" & strDailyattFinal & ".emp_id=" & strRule_23 & ".emp_id and " & strDailyattFinal & ".work_id=1005 and " & strDailyattFinal & ".enter_time=" & strRule_23 & ".enter_time and " & strRule_23 & ".deduct_value='Absent') set day_status='Half Day',work_id=1004  "
                    cmd.ExecuteNonQuery()
                    strTempTable_23 = Create_RandomTableName() & "_emp_leave_entry"
                    ' The leave entry is a 'Half Day' entry using leave-group rule 1.
                    cmd.CommandText = "select 0 as id  , b.employee_id,b.leave_group,c.leave_id,cdate(format(a.enter_time,'Short Date')) as leave_from,cdate(format(a.enter_time,'Short Date') ) as leave_till,'Half Day' as leave_status,1 as taken,'A' as is_approved,'Late Arrival' as reason,'' as remarks,'01/01/1900' as start_time,'01/01/1900' as end_time,'ATT' as tag_type,month('" & dt_Start & "') as for_month,year('" & dt_Start & "') as for_year into " & strTempTable_23 & " from ( " & strRule_23 & " a inner join employees b on (a.emp_id=b.employee_id and a.deduct_value='Leave')) inner join leavegroup_master_rules c on (c.leave_group=b.leave_group and c.rule_id=1 and c.applied=1) order by employee_id"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "select * from " & strTempTable_23 & ""
                    InitializeDataAdapter(cmd, "ACCESS")
                    dtAll = New DataTable
                    AccessDataAdapter.Fill(dtAll)
                    cmd.CommandText = "select iif(isnull(max(id)),0,max(id)) from emp_leave_entry"
                    ' Ids again continue from the current maximum.
                    count = cmd.ExecuteScalar
                    For i = 0 To dtAll.Rows.Count - 1
                        count = count + 1
                        dtAll.Rows(i)("id") = count
                    Next
                    BlukInsert_Table(oleDbConn, cmd, dtAll, strTempTable_23, "ACCESS", "")
                    cmd.CommandText = "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved,reason,remarks,start_time,end_time,tag_type,for_month,for_year) select * from " & strTempTable_23 & ""
                    cmd.ExecuteNonQuery()
                    ' Matching days take the rule-1 leave id as a half day.
                    cmd.CommandText = "update (( " & strDailyattFinal & "     inner join " & strRule_23 & "  on (" & strDailyattFinal & ".emp_id=" & strRule_23 & ".emp_id and " & strDailyattFinal & ".work_id=1005 and " & strDailyattFinal & ".enter_time=" & strRule_23 & ".enter_time and " & strRule_23 & ".deduct_value='Leave')) inner join employees  on " & strDailyattFinal & ".emp_id=employees.employee_id ) inner join leavegroup_master_rules  on (leavegroup_master_rules.leave_group=employees.leave_group and leavegroup_master_rules.rule_id=1 and leavegroup_master_rules.applied=1)   set day_status='Half Day',work_id=leavegroup_master_rules.leave_id "
                    cmd.ExecuteNonQuery()

                    strWith_10 = Create_RandomTableName() & "_withDuplicate_10"
                    ' Rule 10 repeats rule 11's count of late days with a half-day deduction.
                    cmd.CommandText = "select a.*,e.time_value,e.id as id,e.deduct_value ,'Y' as tag into " & strWith_10 & " from (" & strDailyattFinal & " a inner join employees d on a.emp_id=d.employee_id) inner join category_master_tra e on (e.id=d.category_id and  e.rule_id=10) where   cdate(enter_time) between cdate('" & dt_Start & "') and cdate('" & dt_End & "') and shift_late_minute>0 and e.time_value>0 order by enter_time "
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "select * from " & strWith_10 & "  order by emp_id,att_month"
                    InitializeDataAdapter(cmd, "ACCESS")
                    dtAll = New DataTable
                    AccessDataAdapter.Fill(dtAll)
                    dt = dtAll.DefaultView.ToTable(True, "time_value")
                    For j = 0 To dt.Rows.Count - 1
                        intTimeValue = dt.Rows(j)("time_value")
                        ' Same stepping as rule 11: every (time_value + 1)th late row is flagged,
                        ' with no check on the gap between dates.
                        For k1 = 0 To dtAll.Rows.Count - (intTimeValue + 1)
                            Emp_Id1 = dtAll.Rows(k1)("emp_id")
                            indate = dtAll.Rows(k1)("att_month")
                            If intTimeValue <> dtAll.Rows(k1)("time_value") Then
                                Continue For
                            End If
                            If Emp_Id1 = dtAll.Rows(k1 + intTimeValue)("emp_id") Then
                                dtAll.Rows(k1 + intTimeValue)("tag") = "N"
                                k1 = k1 + intTimeValue
                            End If
                        Next
                    Next
                    dtAll.DefaultView.RowFilter = "tag='N'"
                    BlukInsert_Table(oleDbConn, cmd, dtAll.DefaultView.ToTable, strWith_10, "ACCESS", "")
                    strRule_10 = Create_RandomTableName() & "_Rule_10"
                    cmd.CommandText = "select  distinct emp_id,enter_time,deduct_value  into " & strRule_10 & "  from " & strWith_10 & ""
                    cmd.ExecuteNonQuery()
                    ' An 'Absent' deduction makes the flagged day a half-day absence.
                    cmd.CommandText = "update " & strDailyattFinal & " inner join " & strRule_10 & "  on (" & strDailyattFinal & ".emp_id=" & strRule_10 & ".emp_id and " & strDailyattFinal & ".work_id=1005 and " & strDailyattFinal & ".enter_time=" & strRule_10 & ".enter_time  and " & strRule_10 & ".deduct_value='Absent') set day_status='Half Day',work_id=1004  "
                    cmd.ExecuteNonQuery()
                    strTempTable_10 = Create_RandomTableName() & "_emp_leave_entry"
                    ' The leave entry is a 'Half Day' entry using leave-group rule 2.
                    cmd.CommandText = "select 0 as id  , b.employee_id,b.leave_group,c.leave_id,cdate(format(a.enter_time,'Short Date')) as leave_from,cdate(format(a.enter_time,'Short Date') ) as leave_till,'Half Day' as leave_status,1 as taken,'A' as is_approved,'Late Arrival' as reason,'' as remarks,'01/01/1900' as start_time,'01/01/1900' as end_time,'ATT' as tag_type,month('" & dt_Start & "') as for_month,year('" & dt_Start & "') as for_year into " & strTempTable_10 & " from ( " & strRule_10 & " a inner join employees b on (a.emp_id=b.employee_id and a.deduct_value='Leave')) inner join leavegroup_master_rules c on (c.leave_group=b.leave_group and c.rule_id=2 and c.applied=1) order by employee_id"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "select * from " & strTempTable_10 & ""
                    InitializeDataAdapter(cmd, "ACCESS")
                    dtAll = New DataTable
                    AccessDataAdapter.Fill(dtAll)
                    cmd.CommandText = "select iif(isnull(max(id)),0,max(id)) from emp_leave_entry"
                    ' Ids continue from the current maximum after the earlier inserts.
                    count = cmd.ExecuteScalar
                    For i = 0 To dtAll.Rows.Count - 1
                        count = count + 1
                        dtAll.Rows(i)("id") = count
                    Next
                    BlukInsert_Table(oleDbConn, cmd, dtAll, strTempTable_10, "ACCESS", "")
                    cmd.CommandText = "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved,reason,remarks,start_time,end_time,tag_type,for_month,for_year) select * from " & strTempTable_10 & ""
                    cmd.ExecuteNonQuery()
                    ' Matching days take the rule-2 leave id as a half day.
                    cmd.CommandText = "update (( " & strDailyattFinal & "     inner join " & strRule_10 & "  on (" & strDailyattFinal & ".emp_id=" & strRule_10 & ".emp_id and " & strDailyattFinal & ".work_id=1005 and " & strDailyattFinal & ".enter_time=" & strRule_10 & ".enter_time and " & strRule_10 & ".deduct_value='Leave')) inner join employees  on " & strDailyattFinal & ".emp_id=employees.employee_id ) inner join leavegroup_master_rules  on (leavegroup_master_rules.leave_group=employees.leave_group and leavegroup_master_rules.rule_id=2 and leavegroup_master_rules.applied=1)   set day_status='Half Day',work_id=leavegroup_master_rules.leave_id "
                    cmd.ExecuteNonQuery()
                    strDaily_att_weeklyoff = Create_RandomTableName() & "_Daily_att_weeklyoff"
                    ' week_no is taken from the day before each row's in time. Every counted week
                    ' therefore begins one day later than Format's own 'ww' weeks.
                    cmd.CommandText = "select a.*,Format( (dateadd('d',-1,a.enter_time)) ,'ww') as week_no  into " & strDaily_att_weeklyoff & " from " & strDailyattFinal & " a order by enter_time "
                    cmd.ExecuteNonQuery()
                    strRule_22 = Create_RandomTableName() & "_Rule_22"
                    ' Per employee and week, counts days still 1005 and all days in the week, for
                    ' the holiday test below.
                    cmd.CommandText = "select distinct a.att_month,a.emp_id,a.week_no,(select count(*) from " & strDaily_att_weeklyoff & " where (emp_id=a.emp_id and week_no=a.week_no and work_id=1005))as present_days  ,(select count(*) from " & strDaily_att_weeklyoff & " where (emp_id=a.emp_id and week_no=a.week_no)) as  week_days  into " & strRule_22 & " from " & strDaily_att_weeklyoff & " a order by emp_id"
                    cmd.ExecuteNonQuery()
                    ' For categories with rule 22 applied, holidays in a week with fewer present
                    ' days than time_value, and with more week days than time_value, become 1004.
                    ' Example: time_value 3 with 2 present days out of 7 demotes the week's
                    ' holiday.
                    cmd.CommandText = "update ((" & strDaily_att_weeklyoff & "   inner join  " & strRule_22 & "  on  (" & strRule_22 & ".emp_id=" & strDaily_att_weeklyoff & ".emp_id and  " & strRule_22 & ".week_no=" & strDaily_att_weeklyoff & ".week_no) )   inner join employees  on " & strRule_22 & ".emp_id=employees.employee_id ) inner join category_master_tra  on (employees.category_id=category_master_tra.id and category_master_tra.rule_id=22   and category_master_tra.applied=1 )        set work_id=1004      where ( " & strRule_22 & ".present_days <category_master_tra.time_value and  " & strRule_22 & ".week_days > category_master_tra.time_value  and   work_id in (1003))"
                    cmd.ExecuteNonQuery()
                    strRule_14 = Create_RandomTableName() & "_Rule_14"
                    ' Rule 14 counts present days together with holidays, after the rule-22
                    ' update, so a holiday just demoted no longer counts.
                    cmd.CommandText = "select distinct a.att_month,a.emp_id,a.week_no,(select count(*) from " & strDaily_att_weeklyoff & " where (emp_id=a.emp_id and week_no=a.week_no and (work_id=1005 or work_id=1003)))as present_days  ,(select count(*) from " & strDaily_att_weeklyoff & " where (emp_id=a.emp_id and week_no=a.week_no)) as  week_days  into " & strRule_14 & " from " & strDaily_att_weeklyoff & " a order by emp_id"
                    cmd.ExecuteNonQuery()
                    ' Weekly offs (1001, 1002) in weeks below the rule-14 threshold become 1004,
                    ' on the same pattern as rule 22.
                    cmd.CommandText = "update ((" & strDaily_att_weeklyoff & "   inner join  " & strRule_14 & "  on  (" & strRule_14 & ".emp_id=" & strDaily_att_weeklyoff & ".emp_id and  " & strRule_14 & ".week_no=" & strDaily_att_weeklyoff & ".week_no) )   inner join employees  on " & strRule_14 & ".emp_id=employees.employee_id ) inner join category_master_tra  on (employees.category_id=category_master_tra.id and category_master_tra.rule_id=14  and category_master_tra.applied=1 )        set work_id=1004      where ( " & strRule_14 & ".present_days <category_master_tra.time_value and  " & strRule_14 & ".week_days > category_master_tra.time_value  and   work_id in (1001,1002))"
                    cmd.ExecuteNonQuery()

                    ' The work_id changes made on the week copy are written back to the daily
                    ' table by employee and in time.
                    cmd.CommandText = "update " & strDailyattFinal & "  inner join " & strDaily_att_weeklyoff & "  on " & strDaily_att_weeklyoff & ".emp_id=" & strDailyattFinal & ".emp_id set " & strDailyattFinal & ".work_id=" & strDaily_att_weeklyoff & ".work_id   where " & strDaily_att_weeklyoff & ".enter_time = " & strDailyattFinal & ".enter_time"
                    cmd.ExecuteNonQuery()
                    ' 1006 rows whose in and out times of day are equal take the shift's times. A
                    ' midnight in becomes shift_start, and a midnight out or an out equal to the
                    ' in becomes shift_end. Example: 00:00 and 00:00 with a 09:00 to 18:00 shift
                    ' become 09:00 and 18:00.
                    cmd.CommandText = "update " & strDailyattFinal & "      inner join shift_master  on " & strDailyattFinal & ".shift_id=shift_master.id   set " & strDailyattFinal & ".enter_time=iif(format(" & strDailyattFinal & ".enter_time,'Short Time')='00:00' ,  cdate(format(" & strDailyattFinal & ".enter_time,'Short Date') &' '& format(shift_master.shift_start,'Short Time') ) , " & strDailyattFinal & ".enter_time ),out_time=iif( ((format(" & strDailyattFinal & ".out_time,'Short Time')='00:00') or " & strDailyattFinal & ".enter_time=" & strDailyattFinal & ".out_time) , cdate(format(" & strDailyattFinal & ".out_time,'Short Date') &' '& format(shift_master.shift_end,'Short Time') ) , " & strDailyattFinal & ".out_time )   where " & strDailyattFinal & ".work_id=1006 and format(" & strDailyattFinal & ".enter_time,'Short Time')=format(" & strDailyattFinal & ".out_time,'Short Time')"
                    cmd.ExecuteNonQuery()
                    strTempTableNoPunch = Create_RandomTableName() & "_NoPunchNeed"
                    ' Lists employees whose category has rule 19 applied.
                    cmd.CommandText = "select distinct employee_id as emp_id into " & strTempTableNoPunch & " from ( employees a inner join category_master_tra b on (a.category_id=b.id and rule_id=19 and applied=1)) inner join " & strEmpId & " c on a.employee_id=c.emp_id "
                    cmd.ExecuteNonQuery()
                    ' For those employees, every absent (1004) day becomes present with the
                    ' shift's start and end times and shift_minute as its minutes.
                    cmd.CommandText = "update (" & strDailyattFinal & "  inner join shift_master  on (" & strDailyattFinal & ".shift_id=shift_master.id  and  " & strDailyattFinal & ".work_id=1004) ) inner join " & strTempTableNoPunch & "  on  " & strDailyattFinal & ".emp_id =" & strTempTableNoPunch & ".emp_id   set work_id=1005,enter_time=cdate(format(" & strDailyattFinal & ".enter_time,'Short Date') &' '& format(shift_master.shift_start,'Short Time') ),out_time=cdate(format(" & strDailyattFinal & ".out_time,'Short Date') &' '& format(shift_master.shift_end,'Short Time') ),tot_min=shift_master.shift_minute   "
                    cmd.ExecuteNonQuery()
                    ' Days outside the requested range, such as the extra calendar day or night
                    ' rows dated earlier, are removed before half-day evaluation and storage.
                    cmd.CommandText = "delete from  " & strDailyattFinal & " where cdate(att_month)<cdate('" & dt_Start & "') or cdate(att_month)>cdate('" & dt_End & "') "
                    cmd.ExecuteNonQuery()
                    ' Shift half day rule
                    strTempTable_Shift_halfDay = Create_RandomTableName() & "_shift_halfday"
                    ' Half-day settings per shift. A missing halfday_end defaults to shift_start
                    ' plus half of shift_minute, and missing minimum work and grace values become
                    ' 0. Example: start 09:00 with 540 minutes gives 13:30.
                    cmd.CommandText = "select a.id,iif(isnull(a.halfday_end),dateadd('n',a.shift_minute/2,a.shift_start),a.halfday_end) as halfday_end,iif(isnull(a.halfday_minwork),0,a.halfday_minwork) as halfday_minwork,iif(isnull(a.grace_before),0,a.grace_before) as grace_before,iif(isnull(a.grace_after),0,a.grace_after) as grace_after into " & strTempTable_Shift_halfDay & " from shift_master a"
                    cmd.ExecuteNonQuery()
                    strDaily_att_A = Create_RandomTableName() & "_daily_att_A"
                    ' The half-day boundary is placed on the in date, or on the out date when the
                    ' stored halfday_end has day-of-month 2. halfday_min and halfday_max widen it
                    ' by grace_before and grace_after. Example: 13:30 with 15 and 15 gives 13:15
                    ' and 13:45.
                    cmd.CommandText = "select a.*,iif(day(b.halfday_end)=2, cdate((format(a.out_time,'Short Date') &' '& format(b.halfday_end,'Short Time')) ) , cdate((format(a.enter_time,'Short Date') &' '& format(b.halfday_end,'Short Time')) ) ) as  halfday_end,iif(day(b.halfday_end)=2 , cdate((format(a.out_time,'Short Date') &' '& format(dateadd('n',-b.grace_before,b.halfday_end),'Short Time'))) , cdate((format(a.enter_time,'Short Date') &' '& format(dateadd('n',-b.grace_before,b.halfday_end),'Short Time')) ) ) as  halfday_min,iif(  day(b.halfday_end)=2 , cdate((format(a.out_time,'Short Date') &' '& format(dateadd('n',b.grace_after,b.halfday_end),'Short Time')) ) , cdate((format(a.enter_time,'Short Date') &' '& format(dateadd('n',b.grace_after,b.halfday_end),'Short Time')) ) ) as  halfday_max,b.halfday_minwork,b.grace_before,b.grace_after  into " & strDaily_att_A & " from " & strDailyattFinal & " a inner join " & strTempTable_Shift_halfDay & " b on clng(a.shift_id)=clng(b.id) order by a.att_month"
                    cmd.ExecuteNonQuery()
                    strDailyattHalfDay = Create_RandomTableName() & "_daily_att_final"
                    ' Each half is decided by the first true branch. A present day with at least
                    ' halfday_minwork minutes earns the first half when it entered before
                    ' halfday_min and the second when it left at or after halfday_max; otherwise
                    ' that half is 1004. Off, holiday and 1006 or 1007 days earn a half only with
                    ' worked minutes. Example: in 09:05, out 18:00, 500 minutes against 240 gives
                    ' 1005 and 1005.
                    cmd.CommandText = "select * ,switch((work_id=1005 and tot_min>=halfday_minwork and enter_time<halfday_min) , 1005 ,( work_id=1005 and tot_min>=halfday_minwork and enter_time>halfday_max), 1004 ,( work_id=1004 and tot_min>=halfday_minwork and enter_time<halfday_min and (day_status='Half Day' or day_status='Qtr Day')), 1005 ,( work_id=1004 and tot_min>=halfday_minwork and enter_time>halfday_max and (day_status='Half Day' or day_status='Qtr Day')), 1004 ,( work_id=1004 and day_status='Full Day') , 1004 ,( (work_id=1001 or work_id=1002 or work_id=1003 or work_id=1006 or work_id=1007) and tot_min>0 and tot_min>=halfday_minwork and enter_time<halfday_min), 1005 ,( (work_id=1001 or work_id=1002 or work_id=1003 or work_id=1006 or work_id=1007) and tot_min>=0), work_id ,( (work_id<>1001 and work_id<>1002 and work_id<>1003 and work_id<>1006 and work_id<>1007) and tot_min>0 and tot_min>=halfday_minwork and enter_time<halfday_min ), 1005 ,( (work_id<>1001 and work_id<>1002 and work_id<>1003 and work_id<>1006 and work_id<>1007) and tot_min>=0 ), work_id ,true, work_id ) as I_Half ,switch( (work_id=1005 and tot_min>=halfday_minwork and out_time>=halfday_max), 1005 , (work_id=1005 and tot_min>=halfday_minwork and out_time<=halfday_max ), 1004 ,( work_id=1004 and tot_min>=halfday_minwork and out_time>=halfday_max and (day_status='Half Day' or day_status='Qtr Day') ), 1005 ,( work_id=1004 and tot_min>=halfday_minwork and out_time<=halfday_max and (day_status='Half Day' or day_status='Qtr Day')) , 1004 ,( work_id=1004 and day_status='Full Day' ), 1004 ,( (work_id=1001 or work_id=1002 or work_id=1003 or work_id=1006 or work_id=1007) and tot_min>0 and tot_min>=halfday_minwork and out_time>=halfday_max) , 1005 ,( (work_id=1001 or work_id=1002 or work_id=1003 or work_id=1006 or work_id=1007) and tot_min>=0 and out_time<=halfday_max), work_id ,( (work_id<>1001 and work_id<>1002 and work_id<>1003 and work_id<>1006 and work_id<>1007) and tot_min>0 and tot_min>=halfday_minwork and out_time>=halfday_max ), 1005 ,( (work_id<>1001 and work_id<>1002 and work_id<>1003 and work_id<>1006 and work_id<>1007) and tot_min>=0 and out_time<=halfday_max ), work_id,true, work_id ) as II_Half into " & strDailyattHalfDay & " from " & strDaily_att_A & " order by att_month,emp_id "
                    cmd.ExecuteNonQuery()
                    ' For categories with rule 27 applied, minutes on weekly offs and holidays
                    ' (1001 to 1003) are moved into overtime and tot_min is cleared.
                    cmd.CommandText = "update (" & strDailyattHalfDay & "     inner join employees  on " & strDailyattHalfDay & ".emp_id=employees.employee_id ) inner join category_master_tra  on (employees.category_id=category_master_tra.id and category_master_tra.rule_id=27 and applied=1)   set " & strDailyattHalfDay & ".tot_min=0," & strDailyattHalfDay & ".ot_minute=" & strDailyattHalfDay & ".tot_min   where work_id in (1001,1002,1003)"
                    cmd.ExecuteNonQuery()
                    ' Days outside employment count as 'Full Day' so the monthly counters weigh
                    ' them as whole days.
                    cmd.CommandText = "update " & strDailyattHalfDay & " set day_status='Full Day' where work_id=1007"
                    cmd.ExecuteNonQuery()

                    ' Stored attendance for these employees in the range is replaced as a whole.
                    ' The next run reads this table to find the previous day's out_time.
                    cmd.CommandText = "delete from finalday_attendance where att_month between cdate( '" & dt_Start & "') and cdate( '" & dt_End & "') and emp_id in (select * from " & strEmpId & ")"
                    cmd.ExecuteNonQuery()
                    ' The insert maps enter_time to In_Time and shift_groupid to shiftgroup_id.
                    ' Every other column keeps its own name.
                    cmd.CommandText = "insert into finalday_attendance (Att_month,Emp_id,Card_Number,In_Time,Out_Time,Tot_Min,Dev_Id,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,work_status,continu_work,shiftgroup_id,shift_id,break_minute,ot_minute,shift_late_minute,early_dep_minute,apply_short_leave,remarks,work_id,day_status,I_Half,II_Half) select Att_month,Emp_id,Card_Number,enter_time as In_Time,out_time,tot_min,Dev_Id,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,work_status,continu_work,shift_groupid as shiftgroup_id,shift_id,break_minute,ot_minute,shift_late_minute,early_dep_minute,apply_short_leave,remarks,work_id,day_status,I_Half,II_Half from " & strDailyattHalfDay & ""
                    cmd.ExecuteNonQuery()
                    ' -----------------------------------   Compoff Rule ------------------------
                    strTempWorkResult = Create_RandomTableName() & "_TempWorkResult"
                    ' Comp-off candidates are days just stored whose in time is not midnight,
                    ' meaning days with real punches rather than fillers.
                    cmd.CommandText = "select a.Att_month,a.emp_id,a.in_time,a.out_time,a.tot_min,a.ot_minute,a.work_id,a.day_status into " & strTempWorkResult & " from FinalDay_Attendance a inner join " & strEmpId & " b on a.Emp_id=b.emp_id where a.Att_month between cdate( '" & dt_Start & "') and cdate( '" & dt_End & "') and  format(In_Time,'hh:mm')>'00:00' "
                    cmd.ExecuteNonQuery()
                    strTempAppDate = Create_RandomTableName() & "_TempAppDate"
                    ' Only the latest applicable_date of each leave group's comp-off rules is
                    ' used.
                    cmd.CommandText = "select leavegroup_id,max(applicable_date) as AppDate into " & strTempAppDate & " from compoff_rules_tra group by leavegroup_id"
                    cmd.ExecuteNonQuery()
                    strTempEmpCompRule = Create_RandomTableName() & "_TempEmpCompRule"
                    ' Gives each employee the comp-off rules of their leave group at that latest
                    ' date.
                    cmd.CommandText = "select c.employee_id,a.rule_id,a.rule_Name,a.rule_value,a.leavegroup_id,a.applied,a.applicable_date into " & strTempEmpCompRule & " from ((compoff_rules_tra a inner join " & strTempAppDate & " b on (a.leavegroup_id=b.leavegroup_id and a.applicable_date=b.AppDate)) inner join employees c on (a.leavegroup_id=c.leave_group)) inner join " & strEmpId & " d on d.emp_id=c.employee_id"
                    cmd.ExecuteNonQuery()
                    strTempCOffDays = Create_RandomTableName() & "_TempCOffDays"
                    cmd.CommandText = "select *,'' as Reason into " & strTempCOffDays & " from " & strTempWorkResult & " where 1=2"
                    cmd.ExecuteNonQuery()
                    ' Every candidate day is inserted once per rule pass. Here a weekly off (1001
                    ' or 1002) whose minutes reach the rule-1 value gets reason 'WO' and all other
                    ' days get 'X'. Example: 300 minutes against 240 gives 'WO'.
                    cmd.CommandText = "insert into " & strTempCOffDays & " (Att_month,emp_id,in_time,out_time,tot_min,ot_minute,work_id,day_status,Reason) select a.Att_month,a.emp_id,a.in_time,a.out_time,a.tot_min,a.ot_minute,a.work_id,a.day_status,switch(b.rule_id>0,'WO',true,'X') as Reason from " & strTempWorkResult & " a left join " & strTempEmpCompRule & " b on (a.Emp_id=b.employee_id and b.rule_id=1 and iif(isnull(b.applied),false,b.applied)=true and a.work_id in (1001,1002) and a.Tot_Min>=b.rule_Value)"
                    cmd.ExecuteNonQuery()
                    ' The holiday pass gives reason 'H' to 1003 days whose minutes reach the
                    ' rule-2 value.
                    cmd.CommandText = "insert into " & strTempCOffDays & " (Att_month,emp_id,in_time,out_time,tot_min,ot_minute,work_id,day_status,Reason) select a.Att_month,a.emp_id,a.in_time,a.out_time,a.tot_min,a.ot_minute,a.work_id,a.day_status,switch(b.rule_id>0,'H',true,'X') as Reason from " & strTempWorkResult & " a left join " & strTempEmpCompRule & " b on (a.Emp_id=b.employee_id and b.rule_id=2 and iif(isnull(b.applied),false,b.applied)=true and a.work_id=1003 and a.Tot_Min>=b.rule_Value)"
                    cmd.ExecuteNonQuery()
                    ' The overtime pass gives reason 'OT' to any day whose ot_minute reaches the
                    ' rule-3 value.
                    cmd.CommandText = "insert into " & strTempCOffDays & " (Att_month,emp_id,in_time,out_time,tot_min,ot_minute,work_id,day_status,Reason) select a.Att_month,a.emp_id,a.in_time,a.out_time,a.tot_min,a.ot_minute,a.work_id,a.day_status,switch(b.rule_id>0,'OT',true,'X') as Reason from " & strTempWorkResult & " a left join " & strTempEmpCompRule & " b on (a.Emp_id=b.employee_id and b.rule_id=3 and iif(isnull(b.applied),false,b.applied)=true and a.ot_minute>=b.rule_Value)"
                    cmd.ExecuteNonQuery()
                    ' Removing the 'X' rows leaves up to one row per reason for each day, so a day
                    ' can earn several comp-offs.
                    cmd.CommandText = "delete from " & strTempCOffDays & " where Reason='X'"
                    cmd.ExecuteNonQuery()
                    ' Unused comp-offs this process created earlier in the range are removed, and
                    ' used ones are kept.
                    cmd.CommandText = "delete a.* from emp_compoffdays a inner join " & strEmpId & " b on a.Emp_id=b.emp_id where a.Att_month between cdate( '" & dt_Start & "') and cdate( '" & dt_End & "') and a.agnst_tag='ATT' and iif(isnull(a.Is_used),false,a.Is_used)=false"
                    cmd.ExecuteNonQuery()
                    ' Candidates on dates that already have a used comp-off are dropped, so used
                    ' entries are neither duplicated nor replaced.
                    cmd.CommandText = "delete a.* from " & strTempCOffDays & " a inner join emp_compoffdays b on (a.Att_month=b.Att_month and a.Emp_id=b.Emp_id and b.agnst_tag='ATT' and iif(isnull(b.Is_used),false,b.Is_used)=true)"
                    cmd.ExecuteNonQuery()
                    ' New comp-offs are stored as unused with tag 'ATT', which the cleanup above
                    ' recognises on the next run.
                    cmd.CommandText = "insert into emp_compoffdays (Att_month,emp_id,in_time,out_time,tot_min,ot_minute,work_id,day_status,agnst_tag,Is_used) select Att_month,emp_id,in_time,out_time,tot_min,ot_minute,work_id,day_status,'ATT' as agnst_tag,false as Is_used from " & strTempCOffDays & " "
                    cmd.ExecuteNonQuery()

                    strMonthlyAttendance = Create_RandomTableName() & "_Monthly_Attendance"
                    ' Joins employee names and codes onto each day row, totalling minutes and
                    ' overtime with nulls treated as 0.
                    cmd.CommandText = "select distinct a.Att_month,a.emp_id,a.card_number,a.enter_time ,a.out_time, iif(isnull(sum(a.tot_min)),0,sum(a.tot_min)) as tot_min ,0 as break_minute,a.work_id, iif(isnull(sum(a.ot_minute)),0,sum(a.ot_minute)) as ot_minute,(trim(b.employee_fname)  &' '& iif(isnull(b.employee_lname),' ',trim(b.employee_lname))) as [Employee Name],trim(b.employee_code) as [Employee Code],trim(a.day_status) as day_status into " & strMonthlyAttendance & " from " & strDailyattHalfDay & "   a  inner join employees b on a.emp_id=b.employee_id  group by (trim(b.employee_fname)  &' '& iif(isnull(b.employee_lname),' ',trim(b.employee_lname))) ,b.Employee_Code,a.Att_month,a.emp_id,a.card_number,a.enter_time ,a.out_time,a.work_id,a.day_status"
                    cmd.ExecuteNonQuery()
                    strFinalWorkDay = Create_RandomTableName() & "_FinalWorkDay"
                    ' Weighs each day by day_status: Full Day 1.0, Half Day 0.5, Qtr Day 0.25, and
                    ' any other text 0.75.
                    cmd.CommandText = "select  distinct Att_month,emp_id,card_number,cdate(format(enter_time,'Short Date') ) as days,cdate(format(out_time,'Short Date') ) as out_time ,  tot_min ,break_minute, ot_minute,work_id,day_status,switch( day_status = 'Full Day' , 1.0 ,day_status = 'Half Day' , 0.5 ,day_status = 'Qtr Day' , 0.25 ,true, 0.75 ) as  cnt_day,[Employee Name],[Employee Code] into " & strFinalWorkDay & " FROM " & strMonthlyAttendance & ""
                    cmd.ExecuteNonQuery()
                    strEmp_days = Create_RandomTableName() & "_Emp_days"
                    ' Each left join adds one kind of day to the employee's totals. Example: a
                    ' 1005 full day adds 1 to present. A 1004 half day adds 0.5 to present through
                    ' b and 0.5 to absent through d. A 1004 full day adds 1 to absent only. Leave
                    ' counts work_ids outside 1001 to 1007, holidays count 1003, weekly offs 1001
                    ' and 1002, and Total_OD counts 1006.
                    cmd.CommandText = "select distinct min(a.Att_month) as Att_month, a.emp_id,a.card_number,a.[Employee Name] ,a.[Employee Code],( iif(isnull(sum(b.cnt_day)),0,sum(b.cnt_day)) + iif(isnull(sum(1-c.cnt_day)),0,sum(1-c.cnt_day)) ) as Total_present,(iif(isnull(sum(d.cnt_day)),0,sum(d.cnt_day)) + iif(isnull(sum(1-e.cnt_day)),0,sum(1-e.cnt_day))) as Total_absent,iif(isnull(sum(f.cnt_day)),0,sum(f.cnt_day)) as Total_Leave ,iif(isnull(sum(g.cnt_day)),0,sum(g.cnt_day)) as Total_holiday,iif(isnull(sum(h.cnt_day)),0,sum(h.cnt_day)) as Total_WeeklyOff ,iif(isnull(sum(i.cnt_day)),0,sum(i.cnt_day)) as Total_OD,iif(isnull(sum(j.ot_minute)),0,sum(j.ot_minute)) as Total_OT,iif(isnull(sum(k.tot_min)),0,sum(k.tot_min)) as Total_Minute  into " & strEmp_days & " from ((( ((((((( " & strFinalWorkDay & " a left join  " & strFinalWorkDay & " b on ((b.work_id=1005 or b.day_status='Half Day' or b.day_status='Qtr Day' or b.day_status='3/4 Day') and b.work_id in (1004,1005) and b.emp_id=a.emp_id and a.day_status=b.day_status and b.work_id=a.work_id and a.att_month=b.att_month)) left join " & strFinalWorkDay & " c on ( c.tot_min>0 and c.cnt_day<1 and c.work_id not in (1001,1003,1004,1005)  and c.emp_id=a.emp_id and a.day_status=c.day_status and c.work_id=a.work_id and a.att_month=c.att_month )) left join  " & strFinalWorkDay & " d on (( d.work_id=1004 or d.day_status='Half Day' or d.day_status='Qtr Day' ) and d.work_id in (1004,1005) and  d.emp_id=a.emp_id and a.day_status=d.day_status and d.work_id=a.work_id and a.att_month=d.att_month )) left join    " & strFinalWorkDay & " e on    (e.tot_min=0 and e.cnt_day<1 and e.work_id not in (1001,1003,1004,1005) and  e.emp_id=a.emp_id and a.day_status=e.day_status and e.work_id=a.work_id and a.att_month=e.att_month )) left join  " & strFinalWorkDay & " f on (f.work_id not in(1001,1002,1003,1004,1005,1006,1007)  and  f.emp_id=a.emp_id and a.day_status=f.day_status and f.work_id=a.work_id and a.att_month=f.att_month )) left join  " & strFinalWorkDay & " g on (g.work_id =1003  and  g.emp_id=a.emp_id and a.day_status=g.day_status and g.work_id=a.work_id and a.att_month=g.att_month )) left join  " & strFinalWorkDay & " h on (h.work_id in (1001,1002)  and  h.emp_id=a.emp_id and a.day_status=h.day_status and h.work_id=a.work_id and a.att_month=h.att_month )) left join  " & strFinalWorkDay & " i on (i.work_id = 1006  and  i.emp_id=a.emp_id and a.day_status=i.day_status and i.work_id=a.work_id and a.att_month=i.att_month )) left join  " & strFinalWorkDay & " j on (j.emp_id=a.emp_id  and a.att_month=j.att_month )) left join  " & strFinalWorkDay & " k on (k.emp_id=a.emp_id  and a.att_month=k.att_month )) group by a.emp_id,a.card_number,a.[Employee Name] ,a.[Employee Code] "
                    cmd.ExecuteNonQuery()

                    ' Monthly totals are replaced for the month and year of dt_Start, whatever
                    ' dt_End is.
                    cmd.CommandText = "delete from  emp_working_tra where month(month_date)=" & dt_Start.Month & " and year(month_date)=" & dt_Start.Year & " and employee_id in(select * from " & strEmpId & ") "
                    cmd.ExecuteNonQuery()

                    ' Attendance days count present, leave, holiday, weekly-off and OD days, but
                    ' only when the employee had any present or OD day. Example: no present and no
                    ' OD days gives 0 even with 8 weekly offs.
                    cmd.CommandText = "insert into emp_working_tra  select a.Att_month as month_date ,a.emp_id as employee_id ,a.total_absent as tot_absent,a.total_present as tot_present ,a.total_leave as tot_leave,a.total_holiday as tot_holiday,iif( (a.total_present> 0  or a.total_od>0) , (a.Total_Present+ a.Total_Leave+ a.Total_Holiday+a.Total_WeeklyOff+a.total_OD) , 0 ) as tot_att_days,a.Total_WeeklyOff as tot_weeklyoff,a.Total_OT as tot_ot,a.Total_Minute as tot_minute,a.total_OD  as total_od  from  " & strEmp_days & " a inner join  " & strEmpId & " b on a.emp_id=b.emp_id     "
                    cmd.ExecuteNonQuery()
                    ' Overtime and minutes are shown as hours:minutes using integer division and
                    ' Mod. Example: 135 gives 2:15. Row_num left-pads numeric employee codes with
                    ' zeros to 49 characters so they sort by value (7 before 12), while other
                    ' codes sort as text.
                    cmd.CommandText = "select Att_month,emp_id,trim(card_number) as card_number ,[Employee Name] ,[Employee Code],total_absent,total_present as total_present ,total_leave,total_holiday,iif( (total_present> 0  or total_od>0), (Total_Present+ Total_Leave+ Total_Holiday+Total_WeeklyOff+total_OD) , 0 ) as Total_Days,Total_WeeklyOff,  (iif(isnull(total_ot),0,total_ot)\60 & ':'  & Format(iif(isnull(total_ot),0,total_ot) Mod 60,'00'))  as Total_OT,(iif(isnull(total_minute),0,total_minute)\60 & ':'  & Format(iif(isnull(total_minute),0,total_minute) Mod 60,'00')) as  Total_Minute,total_OD,iif(isnumeric(trim([Employee Code]))=True, right(String(49,'0') + [Employee Code],49),trim([Employee Code]))   as Row_num   from  " & strEmp_days & " order by iif(isnumeric(trim([Employee Code]))=True, right(String(49,'0') + [Employee Code],49),trim([Employee Code])) "

                    InitializeDataAdapter(cmd, "ACCESS")
                    ' The result is filled before the work tables are dropped.
                    AccessDataAdapter.Fill(ds, "Attendance_info")

                    ' The drops run inside the transaction before the commit. A failed drop sends
                    ' control to the Catch and rolls back all stored results of this run.
                    cmd.CommandText = "drop table " & strEmpPunchdtlA & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strempschedule & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strtempShiftDays & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strDefaultShift & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strEmpPunchdtl & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strAutoShift & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strAutoShiftNight & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strAutoShiftDay & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strDayShift & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strEmpPunchdtl_N & " "
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strEmpPunchdtl_N1 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strNightShift & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strEmpPunchdtl_D & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strAutoDayShift & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strPunchData & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strEmpPunch & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strTempTableNum & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strDateTable & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strLeave_details & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strTempLeave_Remove & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strTempLeave_Remove_A & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strTempDays & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strweeklyoff & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strWeekly_Days & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strWeeklyoff1 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strWeeklyoff_A & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strWeeklyoff_B & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strWeeklyoff_C & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strWeekly_Days1 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strWO2Schedule & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strHoliday & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strDailyattFinal & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strDailyattNight & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strDailyattAbsent & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strabsent_before & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strAbsent_after & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strRule_3 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table   " & strTempTable_H_before & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strRule_21 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strpunchbreak & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strRule_7 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strBreak & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strBreakshift & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strNightShiftouttime & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strNightShiftouttime_Final & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strDayShiftintime & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strDayShiftintime_Final & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strCommonTime & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strTemp7and20 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strTemp20 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strShift_Late_Early & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strTempShift_Ot_Late & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strTempTable16 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strTempTable15 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strWith_24A & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strWith_24 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strDates_24 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strRule_24 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strTempTable_24 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strWith_11 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strWith_23A & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strWith_23 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strDates_23 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strRule_23 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strWith_10 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strRule_10 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strDaily_att_weeklyoff & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strRule_14 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strRule_22 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strTempTable_10 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strTempTable_23 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strPunchRec & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strTempTable_H_after & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strTempTableNoPunch & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strTempTable_Shift_halfDay & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strDailyattHalfDay & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strMonthlyAttendance & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strRule_11 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strDaily_att_A & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strTempTable_11 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strTempCopy_1 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strFinalWorkDay & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table  " & strEmp_days & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strTempBreak & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strDayShiftA & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strDayShiftA2 & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strDayShift_A & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strNightShiftA & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strNightShift_A & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strTempAttRec & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strExceptFinal & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strTempWorkResult & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strTempAppDate & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strTempEmpCompRule & ""
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "drop table " & strTempCOffDays & ""
                    cmd.ExecuteNonQuery()
                    ' The commit comes only after every write and every drop has succeeded.
                    oleDbTran.Commit()
                Catch ex As Exception
                    ' Rollback discards every stored change of this run, including the deleted and
                    ' reinserted attendance, leave, comp-off and monthly rows.
                    If oleDbTran IsNot Nothing Then
                        oleDbTran.Rollback()
                    End If
                    ' The error is shown to the user rather than rethrown, so the caller only sees
                    ' a DataSet without Attendance_info.
                    MsgBox(ex.Message)
                Finally
                    ' The caller's employee-id table name is passed to Drop_Table on every exit
                    ' path, on its own connection, after the commit or the rollback.
                    Drop_Table(connectionString, strEmpId)
                End Try
            End Using
        Catch ex As Exception
            ' Catches failures outside the inner block, such as building the connection, and again
            ' reports them only through the message box.
            MsgBox(ex.Message)
        End Try
        ' The DataSet is always returned. Callers must check for the Attendance_info table instead
        ' of expecting an exception.
        Return ds
    End Function
End Module
