' Recomputes one employee's daily attendance for a date range on an Access database through OleDb,
' all inside one transaction. It then rewrites that range in finalday_attendance, the
' attendance-generated rows in emp_leave_entry and the unused comp-off rows in emp_compoffdays.
' Raw punches from tran_deviceattrec are deduplicated in memory, given shifts from the schedule,
' the default shift or the auto-shift group, paired into in/out spans, and merged with leave,
' weekly-off, holiday and absent days into one row per day. Category rules from
' category_master_tra then adjust breaks, late and early minutes, overtime, day status and the two
' halves. Each stage builds randomly named scratch tables by SELECT INTO and joined UPDATEs on
' earlier stages' tables, so statement order carries meaning; all of them are dropped before the
' commit, and any error rolls the transaction back and shows a message box.
Imports System.Data.OleDb
Partial Module DalModuleFunction
    ''' <summary>
    ''' Returns True only after every statement has run and the transaction has committed; any
    ''' exception is shown in a message box and the function ends without a Return, which in VB
    ''' yields False. dt_Start and dt_End form an inclusive date range, and the start's month and
    ''' year also choose which emp_leave_entry rows tagged 'ATT' are removed and regenerated. Every
    ''' SQL text is built by joining the employee id and the dates' default string forms, so the
    ''' database parses the dates again under the current culture.
    ''' </summary>
    Public Function Attendance_Process_ById(ByVal connectionString As String, ByVal intEmpId As Integer, ByVal dt_Start As DateTime, ByVal dt_End As DateTime, Optional ByVal blnShowGrid As Boolean = False, Optional ByVal strDbType As String = "ACCESS") As Boolean
        Try
            ' The Using block disposes the connection on every path, including after the inner
            ' Catch has rolled back.
            Using Reportconnection As New System.Data.OleDb.OleDbConnection(connectionString)
                Dim newCmd As New System.Data.OleDb.OleDbCommand
                ' InDt is reloaded several times below from different scratch tables, and each
                ' reload first assigns a fresh DataTable, so columns from the previous query never
                ' carry over into the next pass.
                Dim InDt As New System.Data.DataTable
                Dim MyDataTableNew As New System.Data.DataTable
                ' i holds the employee id of the row being examined, cnt1 and incr1 are row
                ' indexes and counters reused by each in-memory loop, and sno holds a gap in
                ' minutes during the duplicate-punch pass.
                Dim i, sno, incr1, cnt1, MonthId, yearId As Integer
                Dim indate_ As DateTime
                Dim Indate As DateTime
                Dim out_time As String
                Dim trans As OleDbTransaction
                Dim numleave As Integer
                MonthId = dt_Start.Month
                yearId = dt_Start.Year
                Try
                    Reportconnection.Open()
                    ' The transaction opens before any scratch table is created, so the deletes
                    ' and inserts on emp_leave_entry, finalday_attendance and emp_compoffdays
                    ' commit together at the end or are rolled back together by the Catch.
                    trans = Reportconnection.BeginTransaction
                    ' One command object carries every statement below; only its CommandText
                    ' changes between steps, so each ExecuteNonQuery, ExecuteScalar and adapter
                    ' fill runs on this connection and transaction.
                    newCmd.Connection = Reportconnection
                    newCmd.Transaction = trans
                    Dim str1 As String
                    ' The end date is moved one day forward for the punch, schedule and calendar
                    ' queries, because between compares full date-times: with dt_End 31 Jan the
                    ' bound becomes 1 Feb 00:00, so punches made during 31 Jan are included. It is
                    ' moved back before the holiday step, after which the range checks use the
                    ' caller's end date again.
                    dt_End = DateAdd(DateInterval.Day, 1, dt_End)
                    Dim Sepr_DATE = GetDateSeparator()
                    Dim str_IndateStart = "01" & Sepr_DATE & "01" & Sepr_DATE & "1900"

                    ' Loads the employee's punches in the widened range in time order, together
                    ' with the rule 1 time_value of the employee's category, which the loop below
                    ' uses as a minute threshold. Both joins are inner, so an employee with no
                    ' rule 1 row for its category gets no punches at all. Helper columns are
                    ' added: row counts the employee's earlier punches, tag starts at 'N', Indate
                    ' is the punch date without time, and shift_id starts at 0 for the shift
                    ' steps.
                    newCmd.CommandText = "SELECT T1.punch_month,T1.Emp_id,T1.Card_Number ,format(T1.Att_PunchDownDate,'yyyy/MM/dd') as Att_PunchDownDate ,   T1.att_punchrecdate,T1.Dev_Id,T1.Dev_Location,T1.Dev_Direction,T1.Punch_RawDate,T1.Dev_Verify,T1.Punch_Tag,T1.Aprved_Tag,T1.Apl_userid,T1.comp_id,T1.remarks,(select count(*) from tran_deviceattrec  where emp_id=T1.emp_id and att_punchrecdate<T1.att_punchrecdate ) as row,e.time_value,'N' as tag,cdate(format(T1.att_punchrecdate,'yyyy/MM/dd')) as Indate,0 as shift_id  FROM  ((tran_deviceattrec T1 inner join employees d on T1.emp_id=d.employee_id ) inner join category_master_tra e on (e.id=d.category_id and  e.rule_id=1))    where T1.emp_id =" & intEmpId.ToString & " and cdate(T1.att_punchrecdate) between cdate('" & dt_Start & "') and   cdate('" & dt_End & "')  order by T1.emp_id,T1.att_punchrecdate"
                    ' InitializeDataAdapter is handed the command once its CommandText is set, and
                    ' the shared AccessDataAdapter is filled right after; every later in-memory
                    ' pass repeats this pair in the same order.
                    InitializeDataAdapter(newCmd, "ACCESS")
                    AccessDataAdapter.Fill(InDt)
                    ' MyDataTableNew is a row-for-row copy: the loop reads from InDt and writes
                    ' tags into the copy at the same index, which works only because neither table
                    ' is sorted or filtered until the loop has finished.
                    MyDataTableNew = InDt.Copy()
                    Dim Emp_Table As New DataTable
                    ' Distinct employee ids among the loaded punches; the query filters on one
                    ' employee, so this table holds at most one row and the outer loop runs once
                    ' or not at all.
                    Emp_Table = InDt.DefaultView.ToTable(True, "Emp_id")
                    For EmpIdRowcount As Integer = 0 To Emp_Table.Rows.Count - 1
                        i = Emp_Table.Rows(EmpIdRowcount)(0)
                        ' Duplicate-punch pass: for each punch that is not alone on its date and
                        ' has not already been marked, every later punch of the employee less than
                        ' time_value minutes after it is tagged 'D'. With time_value 5 and punches
                        ' 09:00, 09:03, 09:07, 18:00, the 09:03 punch is marked from 09:00 and
                        ' never becomes an anchor, while 09:07 is seven minutes after 09:00,
                        ' stays, and anchors the next scan, leaving 09:00, 09:07 and 18:00.
                        For cnt1 = 0 To InDt.Rows.Count - 1
                            Dim dblTotal As Integer
                            If i = InDt.Rows(cnt1)("Emp_id") Then
                                Indate_ = InDt.Rows(cnt1)("Indate")

                                ' Builds a DataTable expression that converts Indate back to
                                ' DateTime and compares it with Indate_ in its default string
                                ' form, so the Compute below counts the employee's punches on that
                                ' calendar date.
                                str1 = String.Format("Convert([Indate],'System.DateTime') = '{0}'", Indate_)
                                Dim RowCount_ As Integer
                                RowCount_ = InDt.Compute("count(att_punchrecdate)", "" & str1 & " and emp_id=" & i.ToString & "")
                                dblTotal = 0
                                ' A lone punch on its date stays 'N' without any scan; only dates
                                ' with two or more punches go through the threshold check.
                                If RowCount_ = 1 Then
                                    MyDataTableNew.Rows(cnt1)("Tag") = "N"
                                Else
                                    Indate = CDate(IIf(IsDBNull(InDt.Rows(cnt1)("att_punchrecdate")), 0, InDt.Rows(cnt1)("att_punchrecdate")))
                                    ' The anchor's tag is read from the copy rather than from
                                    ' InDt, so a punch already marked 'D' by an earlier anchor is
                                    ' never used as an anchor itself.
                                    out_time = CStr(MyDataTableNew.Rows(cnt1)("Tag"))
                                    ' The threshold comes from the rule 1 join; every row of the
                                    ' employee carries the same category value, so it does not
                                    ' change between anchors.
                                    dblTotal = InDt.Rows(cnt1)("time_value")

                                    incr1 = 0
                                    If out_time = "N" Then
                                        ' The forward scan is not limited to the anchor's date: it
                                        ' walks every later row of the employee, so a punch just
                                        ' after midnight within the threshold of a late-evening
                                        ' anchor is tagged as well.
                                        For incr1 = cnt1 To InDt.Rows.Count - 1
                                            If i = InDt.Rows(incr1)("Emp_id") Then
                                                Dim out_date As Date
                                                out_date = CDate(InDt.Rows(incr1)("att_punchrecdate"))
                                                sno = DateDiff(DateInterval.Minute, Indate, out_date)
                                                ' The opening punch itself is skipped; a punch in
                                                ' the same minute gives sno 0 and is tagged. Rows
                                                ' are in time order, so sno never goes negative.
                                                If incr1 <> cnt1 Then
                                                    ' The comparison is strict, so a punch exactly
                                                    ' time_value minutes after the anchor is kept.
                                                    If sno < dblTotal Then
                                                        MyDataTableNew.Rows(incr1)("Tag") = "D"
                                                    End If

                                                End If
                                            End If
                                        Next
                                    End If
                                End If
                            End If
                        Next
                    Next
                    ' Only rows still tagged 'N' pass this filter, and it is the filtered view,
                    ' turned into a table, that is written to the scratch table below.
                    MyDataTableNew.DefaultView.RowFilter = "Tag='N'"
                    Dim tempPunchTable As String

                    tempPunchTable = Create_RandomTableName & "_emppunchdtlA"
                    ' The helper columns tag, time_value and row are removed so that the copied
                    ' table has the same columns as the scratch table created next, which does not
                    ' have them.
                    MyDataTableNew.Columns.Remove("tag")
                    MyDataTableNew.Columns.Remove("time_value")
                    MyDataTableNew.Columns.Remove("row")
                    ' The WHERE 1=2 select creates an empty table with the layout later statements
                    ' expect, the kept punch columns plus Indate and a zero shift_id, without
                    ' copying any rows.
                    newCmd.CommandText = "SELECT T1.punch_month,T1.Emp_id,T1.Card_Number ,format(T1.Att_PunchDownDate,'yyyy/MM/dd') as Att_PunchDownDate ,   T1.att_punchrecdate,T1.Dev_Id,T1.Dev_Location,T1.Dev_Direction,T1.Punch_RawDate,T1.Dev_Verify,T1.Punch_Tag,T1.Aprved_Tag,T1.Apl_userid,T1.comp_id,T1.remarks,cdate(format(T1.att_punchrecdate,'yyyy/MM/dd')) as Indate,0 as shift_id into " & tempPunchTable & " FROM  tran_deviceattrec T1  where 1=2"
                    newCmd.ExecuteNonQuery()
                    ' Every scratch table name is Create_RandomTableName plus a suffix, held in a
                    ' variable that all later statements and the final drops reuse; the kept
                    ' punches are written into this first one.
                    BlukInsert_Table(Reportconnection, newCmd, MyDataTableNew.DefaultView.ToTable, tempPunchTable, "ACCESS", "")
                    ' Employee_Shift_Schedule
                    Dim tempEmpShedule As String
                    tempEmpShedule = Create_RandomTableName() & "_emp_shift_schedule"
                    ' Night-shift schedule windows: for each emp_shift_schedule day in the widened
                    ' range whose shift has status 'N', InTime is that date at shift_start minus
                    ' the rule 17 hours and outTime is the next day at shift_end plus the rule 18
                    ' hours. A schedule day of 5 Mar with a 21:00–05:00 shift, rule 17 = 1 and
                    ' rule 18 = 2 gives 5 Mar 20:00 to 6 Mar 07:00. Employees lacking either rule
                    ' row get no windows because the joins are inner.
                    newCmd.CommandText = "select a.employee_id,a.curr_shift_id,dateadd('h',-d.time_value,format([a.month_date],'short Date') &' '& format([b.shift_start],'Short Time'))  as InTime, dateadd('h',e.time_value,iif(b.shift_status='N',dateadd('d',1,a.month_date), a.month_date) &' '& format(b.shift_end,'Short Time') )  as outTime into " & tempEmpShedule & "  from ((((emp_shift_schedule a inner join shift_master b on (a.curr_shift_id=b.id and b.shift_status='N')) inner join employees c on c.employee_id=a.employee_id) inner join category_master_tra d on (d.id=c.category_id and d.rule_id =17)) inner join category_master_tra e on (e.id=c.category_id and e.rule_id =18)) where cdate(a.month_date) between cdate('" & dt_Start & "')  and cdate('" & dt_End & "') and clng(a.employee_id) =" & intEmpId.ToString & " "
                    newCmd.ExecuteNonQuery()
                    ' A punch inside a scheduled night window takes that shift and its Indate
                    ' becomes the window's start date, so with the window above a 02:00 punch on 6
                    ' Mar is counted for 5 Mar.
                    newCmd.CommandText = "UPDATE  " & tempPunchTable & " INNER JOIN  " & tempEmpShedule & "   ON( [" & tempPunchTable & "].[emp_id] = [" & tempEmpShedule & "].[employee_id]  and  cdate([" & tempPunchTable & "].[att_punchrecdate]) between [" & tempEmpShedule & "].[intime] and [" & tempEmpShedule & "].[outtime] ) SET [" & tempPunchTable & "].[shift_id]  = [" & tempEmpShedule & "].[curr_shift_id] ,[" & tempPunchTable & "].[indate]= cdate(format([" & tempEmpShedule & "].[intime ],'yyyy/MM/dd')) "
                    newCmd.ExecuteNonQuery()
                    ' Day shifts are matched by date rather than by window: a punch whose Indate
                    ' equals a schedule day carrying a 'D' shift takes that shift. It runs after
                    ' the night update and joins on Indate, so it sees the dates the night step
                    ' has already moved.
                    newCmd.CommandText = "UPDATE ((  " & tempPunchTable & " INNER JOIN  emp_shift_schedule   ON( [" & tempPunchTable & "].[emp_id] = [emp_shift_schedule].[employee_id]  and  cdate([" & tempPunchTable & "].[indate]) = [emp_shift_schedule].[month_date]  ) ) inner join shift_master on( [shift_master].[id]= [emp_shift_schedule].[curr_shift_id]  and [shift_master].[shift_status]='D' )) SET [" & tempPunchTable & "].[shift_id]  =[emp_shift_schedule].[curr_shift_id]"
                    newCmd.ExecuteNonQuery()
                    'Creating days
                    Dim tempdaysTable As String
                    tempdaysTable = Create_RandomTableName() & "_ShiftDays"

                    ' Calendar table for the widened range; the default-shift query below
                    ' cross-joins it with the employee so that every date gets a default night
                    ' window.
                    newCmd.CommandText = "create table  " & tempdaysTable & "([Days] datetime) "
                    newCmd.ExecuteNonQuery()
                    ' Month_Calender receives the connection, command, range, table and column
                    ' name; the queries that follow read Days as one row per calendar date.
                    Month_Calender(Reportconnection, newCmd, dt_Start, dt_End, tempdaysTable, "Days", "Y")
                    'Update defaultShift table
                    Dim DefaulTShiftTable As String
                    DefaulTShiftTable = Create_RandomTableName() & "_default_Shift"
                    ' Builds the same kind of window for every date in tempdaysTable from
                    ' employees.shift_id, for default night shifts: with rule 17 = 2 and rule 18 = 3,
                    ' 22:00-06:00 becomes 20:00 to 09:00 the next day.
                    newCmd.CommandText = "select * into " & DefaulTShiftTable & "  from (select dateadd('h',-D.time_value,format([a.days],'short Date') &' '& format([D.shift_start],'Short Time'))  as InTime, dateadd('h',D.time_valueN,iif(D.shift_status='N',dateadd('d',1,a.days), a.days) &' '& format(D.shift_end,'Short Time') )  as outTime,D.employee_id,D.shift_id  from (select  d.time_value as time_value,e.time_value as time_valueN,c.shift_start as shift_start,c.shift_end,c.shift_status,b.employee_id,b.shift_id  from ((( employees b inner join shift_master c on (b.shift_id=c.id and c.shift_status='N')) inner join  category_master_tra d on (d.id=b.category_id and d.rule_id =17))  inner join category_master_tra e on (e.id=b.category_id and e.rule_id =18)) where b.employee_id =" & intEmpId.ToString & "  ) as D," & tempdaysTable & "  a order by  D.employee_id,a.days ) as res"
                    newCmd.ExecuteNonQuery()
                    ' Punches still without a shift (0 or null) that lie inside a default night
                    ' window take the employee's default shift, and their Indate is set to the
                    ' window's start date in short-date form.
                    newCmd.CommandText = "update  " & tempPunchTable & "  inner join " & DefaulTShiftTable & "  on ([" & DefaulTShiftTable & "].[employee_id]=[" & tempPunchTable & "].[emp_id] and ( [" & tempPunchTable & "].[shift_id]=0 or [" & tempPunchTable & "].[shift_id] is null ) and [" & tempPunchTable & "].[att_punchrecdate] between cdate([" & DefaulTShiftTable & "].[intime]) and cdate([" & DefaulTShiftTable & "].[outtime]) )  set [" & tempPunchTable & "].[shift_id]=[" & DefaulTShiftTable & "].[shift_id] ,[" & tempPunchTable & "].[indate]=format([" & DefaulTShiftTable & "].[Intime],'Short Date') "

                    newCmd.ExecuteNonQuery()

                    ' Default day shift: an unassigned punch takes employees.shift_id when that
                    ' shift is a day shift and the employee has no emp_shift_schedule row for the
                    ' punch's Indate, so an explicit schedule day is not replaced here.
                    newCmd.CommandText = "update (( " & tempPunchTable & "  inner join employees on ([employees].[employee_id]=[" & tempPunchTable & "].[emp_id] and [" & tempPunchTable & "].[shift_id]=0 or [" & tempPunchTable & "].[shift_id] is null ))  inner join shift_master on ([shift_master].[id]=[employees].[shift_id] and [shift_master].[shift_status]='D'))  set [" & tempPunchTable & "].[shift_id]=[employees].[shift_id] where (select count(curr_shift_id) from emp_shift_schedule where employee_id=[" & tempPunchTable & "].[emp_id]  and    cdate([emp_shift_schedule].[month_date])=cdate([" & tempPunchTable & "].[indate]))=0  "
                    newCmd.ExecuteNonQuery()
                    ' When the schedule row for the punch's Indate carries 1001 or 1002, the same
                    ' values the weekly-off steps write later, an unassigned punch falls back to
                    ' the employee's default shift whatever its type.
                    newCmd.CommandText = "update ((" & tempPunchTable & "  inner join employees on ([employees].[employee_id]=[" & tempPunchTable & "].[emp_id] and [" & tempPunchTable & "].[shift_id]=0 or [" & tempPunchTable & "].[shift_id] is null ))  inner join emp_shift_schedule on ([emp_shift_schedule].[employee_id]=[" & tempPunchTable & "].[emp_id] and cdate([" & tempPunchTable & "].[indate])=cdate([emp_shift_schedule].[month_date]) and [emp_shift_schedule].[curr_shift_id] in (1001,1002)))  set  [" & tempPunchTable & "].[shift_id]=[employees].[shift_id] "
                    newCmd.ExecuteNonQuery()
                    Dim emppunchtable As String
                    emppunchtable = Create_RandomTableName() & "_emppunchdtl"
                    ' Second copy of the punches with row_order set to 0; the auto-shift steps
                    ' modify this table, and the pairing step later numbers it.
                    newCmd.CommandText = "select *,0 as row_order into " & emppunchtable & " from " & tempPunchTable & " "
                    newCmd.ExecuteNonQuery()

                    Dim tempAutoShift, tempAutoShift_night, tempAutoShift_Day As String
                    tempAutoShift = Create_RandomTableName() & "_autoshift"
                    tempAutoShift_night = Create_RandomTableName() & "_autoshift_night"
                    tempAutoShift_Day = Create_RandomTableName() & "_autoshift_day"
                    ' Auto-shift candidates, one row per shift in the employee's shift group,
                    ' built only when autoshift_alwd is 'Yes' and the category has rows for rules
                    ' 105, 106, 18, 17 and an applied rule 104. time_from and time_till are
                    ' shift_start minus the rule 105 minutes and plus the rule 106 minutes, the
                    ' window in which a first punch selects the shift: start 09:00 with 30 and 60
                    ' gives 08:30 to 10:00. For night shifts max_shift_end is shift_end plus the
                    ' rule 18 hours; max_punch is the applied rule 28 value, or 0.
                    newCmd.CommandText = "select a.employee_id,a.shift_groupid,b.master_id,c.name,c.shift_start,c.shift_end,c.shift_minute,c.shift_status,dateadd('n',-d.time_value,cdate((format(shift_start,'yyyy/MM/dd') &' '& format(shift_start,'Short Time')) )) as time_from, dateadd('n',+ e.time_value,cdate((format(shift_start,'yyyy/MM/dd') &' '& format(shift_start,'Short Time')))) as time_till, iif(c.shift_status='D' ,c.shift_end ,dateadd('h',- g.time_value,cdate((format(shift_start,'yyyy/MM/dd') &' '& format(shift_start,'Short Time'))))) as min_shift_start, iif(c.shift_status='D' , c.shift_end , dateadd('h',+f.time_value,cdate((format(shift_end,'yyyy/MM/dd') &' '& format(shift_end,'Short Time')))) ) as max_shift_end,iif(isnull(j.time_value),0,j.time_value) as max_punch into " & tempAutoShift & " from (((((((( employees a inner join grp_master_assign b on (a.shift_groupid=b.grp_id and a.autoshift_alwd='Yes')) inner join shift_master c on b.master_id=c.id) inner join category_master_tra d on (a.category_id=d.id and d.rule_id=105)) inner join category_master_tra e on (a.category_id=e.id and e.rule_id=106)) inner join category_master_tra f on (a.category_id=f.id and f.rule_id=18))    inner join category_master_tra g on (a.category_id=g.id and g.rule_id=17)) inner join category_master_tra h on (a.category_id=h.id and h.rule_id=104 and h.applied=1)) left join category_master_tra j on (a.category_id=j.id and j.rule_id=28 and j.applied=1)) where employee_id =" & intEmpId.ToString & "  order by a.employee_id,b.grp_id,b.master_id  "
                    newCmd.ExecuteNonQuery()
                    ' The candidates are split by shift_status, so that the night and day matching
                    ' below can join each kind on its own.
                    newCmd.CommandText = "select * into " & tempAutoShift_night & " from " & tempAutoShift & " where shift_status='N' "
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "select * into " & tempAutoShift_Day & "  from " & tempAutoShift & "  where shift_status='D'"
                    newCmd.ExecuteNonQuery()
                    ' For auto-shift employees Indate is reset to the punch's own calendar date,
                    ' discarding what the schedule and default steps set, so the auto-shift steps
                    ' derive the working day themselves; employees with no candidates are
                    ' untouched because the join is inner.
                    newCmd.CommandText = "update (" & emppunchtable & " inner join " & tempAutoShift & " on ([" & emppunchtable & "].emp_id=[" & tempAutoShift & "].employee_id)) set [" & emppunchtable & "].[indate]=format([" & emppunchtable & "].[att_punchrecdate],'Short Date') "
                    newCmd.ExecuteNonQuery()
                    Dim tempDay_Shift_A1, tempDay_Shift_A2, tempDay_Shift_A As String
                    tempDay_Shift_A1 = Create_RandomTableName() & "_day_shift_A1"
                    ' A punch at or after a night candidate's time_from on its own date keeps that
                    ' date as indate_new; an earlier one gets the previous date. With time_from
                    ' 21:30, 6 Mar 02:00 gets 5 Mar and 5 Mar 22:00 stays 5 Mar. Only punches
                    ' after time_from, or no later in the day than max_shift_end's time, are
                    ' taken, and DISTINCT removes copies from the double join with the night
                    ' table. count_order starts at 0 and is filled below.
                    newCmd.CommandText = "select distinct a.*,iif((cdate(a.att_punchrecdate)>=(cdate((format(a.att_punchrecdate,'yyyy/MM/dd') &' '& format(c.time_from,'Short Time'))))),format(a.att_punchrecdate,'yyyy/MM/dd'),format(dateadd('d',-1,a.att_punchrecdate),'yyyy/MM/dd')) as indate_new,0 as count_order into " & tempDay_Shift_A1 & " from (" & emppunchtable & " a inner join " & tempAutoShift_night & " c on a.emp_id=c.employee_id) inner join " & tempAutoShift_night & " d on (a.emp_id=d.employee_id) where ((cdate(a.att_punchrecdate)>=cdate((format(a.att_punchrecdate,'yyyy/MM/dd') &' '& format(c.time_from,'Short Time')))) or (dateadd('d',1,a.att_punchrecdate)<=cdate((format(dateadd('d',1,a.att_punchrecdate),'yyyy/MM/dd')  &' '& format(d.max_shift_end,'Short Time'))))) order by emp_id, indate"
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "select * from " & tempDay_Shift_A1 & " order by emp_id, att_punchrecdate"
                    InitializeDataAdapter(newCmd, "ACCESS")
                    InDt = New DataTable
                    AccessDataAdapter.Fill(InDt)
                    incr1 = 0
                    ' Numbers the rows 1, 2, 3 within each employee in punch-time order,
                    ' restarting when the employee id changes. For one employee with three rows,
                    ' the first two have a same-employee successor, so incr1 becomes 1 and then 2
                    ' and is stored, and the third, being last, gets incr1 + 1 = 3. A one-row
                    ' table gets 1 from the last-row branch, and an empty table skips the loop.
                    For cnt1 = 0 To InDt.Rows.Count - 1
                        i = InDt.Rows(cnt1)("emp_id")
                        If cnt1 = InDt.Rows.Count - 1 Then
                            InDt.Rows(cnt1)("count_order") = incr1 + 1
                        Else
                            If i = InDt.Rows(cnt1 + 1)("emp_id") Then
                                incr1 = incr1 + 1
                                InDt.Rows(cnt1)("count_order") = incr1
                            Else
                                InDt.Rows(cnt1)("count_order") = incr1 + 1
                                incr1 = 0
                            End If

                        End If

                    Next
                    ' The numbered rows are passed back to BlukInsert_Table under the same
                    ' scratch-table name; the count in the next query depends on count_order
                    ' holding these numbers.
                    BlukInsert_Table(Reportconnection, newCmd, InDt, tempDay_Shift_A1, "ACCESS", "")
                    tempDay_Shift_A2 = Create_RandomTableName() & "_day_shift_A2"
                    ' count_sno is the punch's position in its working day: the number of the
                    ' employee's rows with the same indate_new and a count_order no greater than
                    ' its own, so the first punch of each day gets 1.
                    newCmd.CommandText = "select a.*, (select count(*) from  " & tempDay_Shift_A1 & " s where cdate(s.indate_new)=cdate(a.indate_new) and count_order<=a.count_order and emp_id=a.emp_id) as count_sno into " & tempDay_Shift_A2 & "  from " & tempDay_Shift_A1 & " as a order by a.emp_id,a.att_punchrecdate"
                    newCmd.ExecuteNonQuery()
                    tempDay_Shift_A = Create_RandomTableName() & "_day_shift_A"
                    ' Keeps punches that lie, on their own date, inside a day candidate's
                    ' in-window or a night candidate's in-window; both joins are inner, so an
                    ' employee needs at least one day and one night candidate for any row to
                    ' remain.
                    newCmd.CommandText = "select a.* into " & tempDay_Shift_A & " from (" & tempDay_Shift_A2 & " a inner join " & tempAutoShift_Day & " b on a.emp_id=b.employee_id) inner join " & tempAutoShift_night & " c on (a.emp_id=c.employee_id) where ((cdate(a.att_punchrecdate) between cdate((format(a.att_punchrecdate,'yyyy/MM/dd') &' '& format(b.time_from,'Short Time')))  and cdate((format(a.att_punchrecdate,'yyyy/MM/dd') &' '& format(b.time_till,'Short Time'))) ) or (cdate(a.att_punchrecdate) between cdate((format(a.att_punchrecdate,'yyyy/MM/dd') &' '& format(c.time_from,'Short Time'))) and cdate((format(a.att_punchrecdate,'yyyy/MM/dd') &' '& format(c.time_till,'Short Time')))) )"
                    newCmd.ExecuteNonQuery()
                    Dim tempDay_Shift As String
                    tempDay_Shift = Create_RandomTableName() & "_day_shift"
                    ' Day-shift days: per employee and Indate, the earliest punch inside a day
                    ' candidate's in-window, counting only punches that open their working day
                    ' (count_sno 1) or lie beyond max_punch. The dates found here are kept out of
                    ' the night matching that follows.
                    newCmd.CommandText = "select a.emp_id,a.indate,min(a.att_punchrecdate) as in_time into " & tempDay_Shift & " from " & tempDay_Shift_A & " a inner join " & tempAutoShift_Day & " b on a.emp_id=b.employee_id and (cdate(a.att_punchrecdate)>=cdate((format(a.att_punchrecdate,'yyyy/MM/dd') &' '& format(b.time_from,'Short Time'))) and cdate(a.att_punchrecdate)<=cdate((format(a.att_punchrecdate,'yyyy/MM/dd') &' '& format(b.time_till,'Short Time')))) and (a.count_sno<=1 or a.count_sno>b.max_punch) group by a.emp_id,a.indate"
                    newCmd.ExecuteNonQuery()


                    Dim tempPunchTable_N1 As String
                    tempPunchTable_N1 = Create_RandomTableName() & "_emppunchdtl_N"
                    ' Night first punches: per employee and Indate, the earliest punch inside a
                    ' night candidate's in-window, on dates not already claimed as day-shift days.
                    newCmd.CommandText = "select a.emp_id,a.indate,min(a.att_punchrecdate) as in_time into " & tempPunchTable_N1 & "   from " & emppunchtable & "  a inner join " & tempAutoShift_night & " b on a.emp_id=b.employee_id and (cdate(a.att_punchrecdate)>=cdate((format(a.att_punchrecdate,'yyyy/MM/dd')  &' '& format(b.time_from,'Short Time')) ) and cdate( a.att_punchrecdate)<=cdate((format(a.att_punchrecdate,'yyyy/MM/dd')  &' '& format(b.time_till,'Short Time')) ) ) where cdate(a.indate) not in (select cdate(indate) from " & tempDay_Shift & " where emp_id=a.emp_id) group by emp_id,indate"
                    newCmd.ExecuteNonQuery()

                    Dim tempPunchTable_N2, Temp_night_A As String
                    tempPunchTable_N2 = Create_RandomTableName() & "_emppunchdtl_N1"
                    ' Adds the latest moment that can still belong to the night shift, the day
                    ' after the first punch at max_shift_end's time; a first punch at 5 Mar 21:45
                    ' with max_shift_end 09:00 gives 6 Mar 09:00.
                    newCmd.CommandText = "select cdate((format(dateadd('d',1,b.in_time),'yyyy/MM/dd')  &' '& format(a.max_shift_end,'Short Time')) ) as max_shift_end,b.*,a.shift_status into " & tempPunchTable_N2 & " from " & tempAutoShift_night & " a inner join " & tempPunchTable_N1 & " b on a.employee_id=b.emp_id and (b.in_time>=cdate((format(b.in_time,'yyyy/MM/dd')  &' '& format(a.time_from,'Short Time'))) and b.in_time<=cdate((format(b.in_time,'yyyy/MM/dd')  &' '& format(a.time_till,'Short Time')) ))"
                    newCmd.ExecuteNonQuery()
                    Temp_night_A = Create_RandomTableName() & "_auto_nightshift_A"
                    ' Collects each night shift's punches: those on the shift's Indate inside the
                    ' in-window, and those on the following date no later than the max_shift_end
                    ' above; row_order is filled by the loop below.
                    newCmd.CommandText = "select distinct a.emp_id,c.Indate,a.att_punchrecdate as in_time,b.master_id,b.shift_status,0 as row_order into " & Temp_night_A & " from (" & emppunchtable & "   a inner join " & tempAutoShift_night & "  b on a.emp_id=b.employee_id) inner join " & tempPunchTable_N2 & " c on b.employee_id=c.emp_id  where cdate(a.indate)=cdate(c.indate) and (cdate(a.att_punchrecdate)>= cdate((format(a.att_punchrecdate,'yyyy/MM/dd')  &' '& format(b.time_from,'Short Time')) ) and cdate(a.att_punchrecdate)<=cdate((format(a.att_punchrecdate,'yyyy/MM/dd')  &' '& format(b.time_till,'Short Time')) )) or (cdate(a.att_punchrecdate)<=cdate(c.max_shift_end) and format(a.att_punchrecdate,'yyyy/MM/dd')=format(c.max_shift_end,'yyyy/MM/dd') and a.emp_id=c.emp_id) order by a.emp_id "
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "select * from " & Temp_night_A & " order by emp_id, in_time"
                    InitializeDataAdapter(newCmd, "ACCESS")
                    InDt = New DataTable
                    AccessDataAdapter.Fill(InDt)
                    incr1 = 0
                    ' Same per-employee numbering as the earlier loop, here written to row_order
                    ' in in_time order.
                    For cnt1 = 0 To InDt.Rows.Count - 1
                        i = InDt.Rows(cnt1)("emp_id")
                        If cnt1 = InDt.Rows.Count - 1 Then
                            InDt.Rows(cnt1)("row_order") = incr1 + 1
                        Else
                            If i = InDt.Rows(cnt1 + 1)("emp_id") Then
                                incr1 = incr1 + 1
                                InDt.Rows(cnt1)("row_order") = incr1
                            Else
                                InDt.Rows(cnt1)("row_order") = incr1 + 1
                                incr1 = 0
                            End If

                        End If

                    Next
                    BlukInsert_Table(Reportconnection, newCmd, InDt, Temp_night_A, "ACCESS", "")

                    Dim Temp_night_B, tempNightShift_rowno As String
                    Temp_night_B = Create_RandomTableName() & "_auto_nightshift_B"
                    ' sno ranks each punch within its Indate by row_order, so the first punch of a
                    ' night-shift day gets 1.
                    newCmd.CommandText = "select a.*, (select count(*) from  " & Temp_night_A & " s where cdate(s.indate)=cdate(a.indate) and row_order<=a.row_order and emp_id=a.emp_id) as sno into " & Temp_night_B & "  from " & Temp_night_A & " as a order by a.emp_id,a.in_time"
                    newCmd.ExecuteNonQuery()
                    tempNightShift_rowno = Create_RandomTableName() & "_auto_nightshift"
                    ' Keeps only night punches whose rank does not exceed max_punch for that
                    ' shift; sno starts at 1, so with max_punch 0 (no applied rule 28) no night
                    ' punch is kept and every punch is left to the day matching.
                    newCmd.CommandText = "select a.emp_id,a.indate,a.in_time,a.master_id,a.shift_status into " & tempNightShift_rowno & " from " & Temp_night_B & " a inner join " & tempAutoShift_night & " b on a.emp_id=b.employee_id and a.master_id=b.master_id and a.sno<=b.max_punch"
                    newCmd.ExecuteNonQuery()

                    Dim Temp_Punch_D As String
                    Temp_Punch_D = Create_RandomTableName() & "_emppunchdtl_D"
                    ' First punch per employee and Indate among the punches not already taken as
                    ' night-shift punches.
                    newCmd.CommandText = "select emp_id,indate,min(att_punchrecdate) as in_time into " & Temp_Punch_D & " from " & emppunchtable & " where cdate(att_punchrecdate) not in (select cdate(in_time) from  " & tempNightShift_rowno & ") group by emp_id,indate "
                    newCmd.ExecuteNonQuery()
                    Dim Temp_Day_shiftC As String

                    Temp_Day_shiftC = Create_RandomTableName() & "_auto_dayshift"
                    ' Matches those first punches to any auto-shift candidate, day or night, whose
                    ' in-window contains them, again skipping punch times used by the night
                    ' shifts.
                    newCmd.CommandText = "select distinct b.emp_id,b.Indate,b.in_time,a.master_id,a.shift_status into " & Temp_Day_shiftC & " from " & tempAutoShift & " a inner join " & Temp_Punch_D & " b on a.employee_id=b.emp_id and (cdate(b.in_time)>=cdate((format(b.in_time,'yyyy/MM/dd') &' '& format(a.time_from,'Short Time')) ) and cdate(b.in_time)<=cdate((format(b.in_time,'yyyy/MM/dd') &' '& format(a.time_till,'Short Time')) )) where cdate(b.in_time) not in (select cdate(in_time) from  " & tempNightShift_rowno & " ) order by b.emp_id"
                    newCmd.ExecuteNonQuery()
                    ' Night in-punches take their shift first and have their Indate set to the
                    ' night shift's date; this must come before the next update, which joins on
                    ' Indate.
                    newCmd.CommandText = "update " & emppunchtable & " inner join " & tempNightShift_rowno & " on " & tempNightShift_rowno & ".emp_id=" & emppunchtable & ".emp_id and " & tempNightShift_rowno & ".in_time=" & emppunchtable & ".att_punchrecdate " & "  set " & emppunchtable & ".shift_id=" & tempNightShift_rowno & ".master_id," & emppunchtable & ".Indate=" & tempNightShift_rowno & ".Indate "
                    newCmd.ExecuteNonQuery()
                    ' Every punch sharing a night shift's Indate then takes that shift.
                    newCmd.CommandText = "update " & emppunchtable & " inner join " & tempNightShift_rowno & " on " & tempNightShift_rowno & ".emp_id=" & emppunchtable & ".emp_id and " & tempNightShift_rowno & ".Indate=" & emppunchtable & ".Indate " & "  set " & emppunchtable & ".shift_id=" & tempNightShift_rowno & ".master_id"
                    newCmd.ExecuteNonQuery()
                    ' Day matches are applied last, so where a day match and a night match share
                    ' an Indate the day candidate's shift is the one that remains.
                    newCmd.CommandText = "update " & emppunchtable & " inner join " & Temp_Day_shiftC & " on " & Temp_Day_shiftC & ".emp_id=" & emppunchtable & ".emp_id and " & Temp_Day_shiftC & ".Indate=" & emppunchtable & ".Indate " & "  set " & emppunchtable & ".shift_id=" & Temp_Day_shiftC & ".master_id"
                    newCmd.ExecuteNonQuery()
                    ' Any punch that no schedule, default or auto-shift step assigned is deleted
                    ' for every employee in the table, so it never becomes worked time.
                    newCmd.CommandText = "delete from " & emppunchtable & " where (shift_id=0 or shift_id is null)"
                    newCmd.ExecuteNonQuery()
                    ' Evens out days with an odd number of punches: for each employee and Indate
                    ' with an odd count, one 'Manual' row is added carrying the day's maximum
                    ' values, including its latest punch time. For example 09:00, 13:00 and 18:00
                    ' gain a second 18:00, so pairing gives 09:00–13:00 and 18:00–18:00, the last
                    ' lasting zero minutes.
                    newCmd.CommandText = "insert into  " & emppunchtable & "  (emp_id,punch_month,Indate,Att_punchrecdate,Dev_id,Punch_RawDate,punch_tag,Aprved_tag,card_number,comp_id,dev_location,apl_userid,Att_Punchdowndate,dev_direction,dev_verify,shift_id,remarks,row_order) select distinct a.Emp_id,max(a.punch_month) as punch_month ,a.Indate, max(a.att_punchrecdate) as att_punchrecdate ,max(a.Dev_id) as Dev_id,max(a.Punch_RawDate) as Punch_RawDate,'Manual' as punch_tag,'A' as Aprved_Tag,max(a.card_number) as card_number,0 as comp_id,max(a.dev_location) as dev_location,max(a.apl_userid) as apl_userid ,max(a.att_punchdowndate) as att_punchdowndate ,max(a.dev_direction) as dev_direction ,max(a.dev_verify) as Dev_verify,max(shift_id) as shift_id,'' as remarks,0 as row_order from  " & emppunchtable & "  a GROUP BY  a.Indate,a.emp_id having COUNT(a.Indate) mod 2=1 ORDER BY max(a.att_punchrecdate) "
                    newCmd.ExecuteNonQuery()

                    ' The rows added above carry comp_id 0, so comp_id is copied from employees
                    ' for every row.
                    newCmd.CommandText = "update " & emppunchtable & " inner join employees on [employees].[employee_id]=[" & emppunchtable & "].[emp_id] set [" & emppunchtable & "].[comp_id] =[employees].[comp_id]"
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "select * from " & emppunchtable & " order by emp_id, att_punchrecdate"
                    InitializeDataAdapter(newCmd, "ACCESS")
                    InDt = New DataTable
                    AccessDataAdapter.Fill(InDt)
                    incr1 = 0
                    ' Renumbers row_order over the employee's whole punch sequence in time order,
                    ' with the same loop pattern as before, now including the rows that evened out
                    ' odd days.
                    For cnt1 = 0 To InDt.Rows.Count - 1
                        i = InDt.Rows(cnt1)("emp_id")
                        If cnt1 = InDt.Rows.Count - 1 Then
                            InDt.Rows(cnt1)("row_order") = incr1 + 1
                        Else
                            If i = InDt.Rows(cnt1 + 1)("emp_id") Then
                                incr1 = incr1 + 1
                                InDt.Rows(cnt1)("row_order") = incr1
                            Else
                                InDt.Rows(cnt1)("row_order") = incr1 + 1
                                incr1 = 0
                            End If

                        End If

                    Next
                    BlukInsert_Table(Reportconnection, newCmd, InDt, emppunchtable, "ACCESS", "")
                    ' if there is missed dept then the punch record row is adjusted
                    Dim tempPunchRecord As String
                    tempPunchRecord = Create_RandomTableName() & "_punchrec"
                    ' Only punches whose shift exists in shift_master remain; sno ranks each punch
                    ' by row_order within its Indate, and punch_status is a placeholder filled
                    ' next.
                    newCmd.CommandText = "select *, (select count(*) from  " & emppunchtable & " s where cdate(s.indate)=cdate(BB.indate) and row_order<=a.row_order and emp_id=a.emp_id   ) as sno into " & tempPunchRecord & "  from (select a.*,'' as punch_status from  " & emppunchtable & " a inner join shift_master b on a.shift_id=b.id) as BB  order by a.emp_id,a.row_order,a.att_punchrecdate"
                    newCmd.ExecuteNonQuery()
                    ' Odd row_order means an in punch and even an out punch. Parity is taken over
                    ' the whole sequence, not per day, so it matches each day's own order only
                    ' while every Indate has an even count and its punches come one after another
                    ' in time.
                    newCmd.CommandText = "update " & tempPunchRecord & " set punch_status=iif(row_order mod 2=1 ,'I' , 'O' ) "
                    newCmd.ExecuteNonQuery()
                    ' Rows without an Indate cannot be paired by day and are dropped.
                    newCmd.CommandText = "delete from " & tempPunchRecord & " where indate is null"
                    newCmd.ExecuteNonQuery()

                    Dim tempPunchData As String
                    tempPunchData = Create_RandomTableName() & "_punch_data"
                    ' Pairs each in punch with the out punch of the same employee and Indate whose
                    ' sno is one higher; when there is none, the out time equals the in time, and
                    ' DISTINCT removes duplicate rows produced by the joins.
                    newCmd.CommandText = "select distinct  a.emp_id,a.punch_month,a.indate,a.att_punchrecdate as  enter_time,iif(isnull(c.att_punchrecdate),a.att_punchrecdate,c.att_punchrecdate) as  out_time,a.dev_id,a.punch_tag,a.aprved_tag,a.card_number,a.comp_id,a.dev_location,a.apl_userid,a.att_punchdowndate,a.dev_direction,a.dev_verify,a.punch_rawdate,a.sno,a.row_order,a.shift_id,a.remarks into  " & tempPunchData & " from (( " & tempPunchRecord & " a inner join  " & tempPunchRecord & " b on (a.emp_id=b.emp_id and a.indate=b.indate and a.punch_status='I' and a.sno=b.sno)) left  join  " & tempPunchRecord & " c on (a.emp_id=c.emp_id and a.indate=c.indate and c.punch_status='O' and c.sno=(a.sno+1)))  order by a.emp_id,a.indate "
                    newCmd.ExecuteNonQuery()

                    Dim tempPunch As String
                    tempPunch = Create_RandomTableName() & "_emppunch"
                    ' One row per in/out pair with its length in minutes in both Total_Minute and
                    ' Total_Min, 1005 as the default halves, work status and work_id, 'Full Day',
                    ' zero late, early and overtime, and the groups from employees. A span whose
                    ' out time is earlier than its in time has negative minutes and is deleted
                    ' just below.
                    newCmd.CommandText = "select distinct a.*,DATEDIFF('n',a.enter_time,a.out_time) as Total_Minute,1005 as I_half,1005 as II_half,1005 as Work_status, DATEDIFF('n',a.enter_time,a.out_time) as Total_Min,b.shift_groupid,b.holiday_group,b.leave_group,1005 as work_id,'Full Day' as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute into " & tempPunch & "  from " & tempPunchData & " a inner join  employees b on a.emp_id=b.employee_id  order by a.emp_id,enter_time "
                    newCmd.ExecuteNonQuery()

                    'Holiday Working
                    dt_End = DateAdd(DateInterval.Day, -1, dt_End)
                    ' The end date has just been moved back to the caller's value. Worked spans on
                    ' any holiday_master date in the range get 1003 in work_status and both halves
                    ' while work_id stays 1005, so they are still grouped as worked days later.
                    newCmd.CommandText = "update " & tempPunch & " inner join  holiday_master  on (cdate(" & tempPunch & ".Indate)=format(holiday_master.holiday_date,'yyyy/MM/dd') and cdate(holiday_master.holiday_date) between cdate('" & dt_Start & "')  and  cdate('" & dt_End & "') )  set work_status=1003,I_half= 1003,II_half= 1003 "
                    newCmd.ExecuteNonQuery()
                    'Negative Value 
                    newCmd.CommandText = "delete from " & tempPunch & " where total_minute<0 "
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "update " & tempPunch & " set total_minute=0 where work_status=1007 "
                    newCmd.ExecuteNonQuery()

                    'leave delete
                    newCmd.CommandText = "delete  from emp_leave_entry  where employee_id=" & intEmpId.ToString & "  and tag_type='ATT' and for_month=" & (dt_Start.Month).ToString & " and for_year=" & (dt_Start.Year).ToString & ""
                    ' Attendance-generated leave rows (tag_type 'ATT') for the start date's month
                    ' and year are deleted before the leave expansion reads emp_leave_entry, so a
                    ' rerun neither counts them as leave nor duplicates them when the late-arrival
                    ' rules insert new 'ATT' rows.
                    newCmd.ExecuteNonQuery()

                    'creating rowno numbers
                    Dim tempRownotable As String
                    tempRownotable = Create_RandomTableName() & "_TempTBNum"
                    newCmd.CommandText = "create table  " & tempRownotable & "(num number)"
                    newCmd.ExecuteNonQuery()
                    ' The number table is filled for the current calendar year, whatever the
                    ' requested range; the leave expansion reads num as day offsets from 0, so the
                    ' values held here limit how many days one leave entry can expand to.
                    Month_Calender(Reportconnection, newCmd, DateSerial(Now.Year, 1, 1), DateSerial(Now.Year, 12, 31), tempRownotable, "num", "N")


                    'creating LeaveData
                    Dim tempLeaveDatesTable, tempLeaveDetails As String
                    tempLeaveDatesTable = Create_RandomTableName() & "_DateTable"
                    ' Expands every leave entry of the employee into one row per day: FromDate is
                    ' leave_from plus num for each num from 0 to the entry's day count, so
                    ' leave_from 3 Mar and leave_till 5 Mar give 3, 4 and 5 Mar. No status or
                    ' approval filter is applied.
                    newCmd.CommandText = "SELECT a.id, a.employee_id,a.leave_id,a.leave_status, dateadd('d',b.num,a.leave_from) as FromDate ,a.leave_till as ToDate into " & tempLeaveDatesTable & "  FROM (emp_leave_entry AS a  inner join " & tempRownotable & " b on (b.num between 0 and datediff('d',a.leave_from,a.leave_till))) where a.employee_id=" & intEmpId.ToString & "  "
                    newCmd.ExecuteNonQuery()

                    tempLeaveDetails = Create_RandomTableName() & "_Leave_details"
                    ' Turns each leave day inside the range into an attendance-shaped row:
                    ' leave_id fills both halves and work_id, leave_status becomes day_status, and
                    ' the in, out and month columns all hold the leave date at midnight.
                    newCmd.CommandText = "SELECT   a.employee_id,FromDate AS punch_month,FromDate AS enter_time,FromDate AS out_time, 1 as dev_id,'Manual' as punch_tag,'A' as aprved_tag,b.card_no,b.comp_id,'' as dev_location,0 as apl_userid,FromDate AS att_punchdowndate,'IN/OUT' as dev_direction,'' as dev_verify,FromDate AS punch_rowdate,0 as sno,0 as row_order,0 as total_minute,leave_id as I_half,leave_id as II_half,1005 as work_status,0 as total_min,b.shift_groupid,b.holiday_group,b.leave_group,b.shift_id,leave_id as work_id,leave_status as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute  into  " & tempLeaveDetails & " FROM " & tempLeaveDatesTable & " a inner join employees b on a.employee_id=b.employee_id where a.employee_id =" & intEmpId.ToString & "  and cdate(a.FromDate) between cdate('" & dt_Start & "') and cdate('" & dt_End & "')"
                    newCmd.ExecuteNonQuery()

                    Dim TempLeaveDay_Remove As String
                    TempLeaveDay_Remove = Create_RandomTableName() & "_Leave_Remove"
                    ' Collects the punch spans that fall on a leave day, matched by date.
                    newCmd.CommandText = "select employee_id,b.punch_month,b.indate,b.enter_time,b.out_time,b.shift_id into " & TempLeaveDay_Remove & " from " & tempLeaveDetails & " a inner join " & tempPunch & " b on a.employee_id=b.emp_id and cdate(format(a.enter_time,'yyyy/MM/dd') ) =cdate(b.Indate)"
                    newCmd.ExecuteNonQuery()
                    ' Deletes those spans, matching employee id and date joined into one string on
                    ' both sides.
                    newCmd.CommandText = "delete from " & tempPunch & " where cstr(emp_id) &''& cstr(indate) in (select cstr(employee_id) &''& cdate(indate) from " & TempLeaveDay_Remove & ")"
                    newCmd.ExecuteNonQuery()
                    ' The leave rows go in without Indate; it is filled from enter_time later,
                    ' after the worked days have been grouped.
                    newCmd.CommandText = "insert into  " & tempPunch & "(emp_id,punch_month,enter_time,out_time,dev_id,punch_tag,aprved_tag,card_number,comp_id,dev_location,apl_userid,att_punchdowndate,dev_direction,dev_verify,punch_rawdate,sno,row_order,total_minute,i_half,ii_half,work_status,total_min,shift_groupid,holiday_group,leave_group,shift_id,work_id,day_status,shift_late_minute,shift_early_dep_minute,ot_minute)     select  employee_id as emp_id,punch_month,enter_time,out_time,dev_id,punch_tag,aprved_tag,card_no,comp_id,dev_location,apl_userid,att_punchdowndate,dev_direction,dev_verify,punch_rowdate,sno,row_order,total_minute,i_half,ii_half,work_status,total_min,shift_groupid,holiday_group,leave_group,shift_id,work_id,day_status,shift_late_minute,shift_early_dep_minute,ot_minute   from " & tempLeaveDetails & " "
                    newCmd.ExecuteNonQuery()
                    Dim TempLeaveDay_Remove_A As String
                    TempLeaveDay_Remove_A = Create_RandomTableName() & "_Leave_Remove_A"
                    ' For each leave day that had punches, the earliest in time and the latest out
                    ' time of the spans removed above.
                    newCmd.CommandText = "select a.employee_id,a.punch_month,a.indate,min(a.enter_time) as enter_time,max(a.out_time) as out_time,a.shift_id into " & TempLeaveDay_Remove_A & "  from " & TempLeaveDay_Remove & " a group by a.employee_id,a.punch_month,a.indate,a.shift_id "
                    newCmd.ExecuteNonQuery()
                    ' Puts those times, the Indate and the shift back onto the matching leave row,
                    ' so a leave day with punches keeps its real in and out times instead of
                    ' midnight.
                    newCmd.CommandText = "update " & tempPunch & "  inner join " & TempLeaveDay_Remove_A & " on  " & TempLeaveDay_Remove_A & ".employee_id=" & tempPunch & ".emp_id and cdate(format(" & TempLeaveDay_Remove_A & ".enter_time,'yyyy/MM/dd') )=cdate(" & tempPunch & ".enter_time)       set " & tempPunch & ".indate=" & TempLeaveDay_Remove_A & ".indate, " & tempPunch & ".enter_time=" & TempLeaveDay_Remove_A & ".enter_time, " & tempPunch & ".out_time=" & TempLeaveDay_Remove_A & ".out_time," & tempPunch & ".shift_id=" & TempLeaveDay_Remove_A & ".shift_id    "
                    newCmd.ExecuteNonQuery()
                    'end of Leave Removing

                    'weekly Off Removing
                    Dim tempdays As String
                    tempdays = Create_RandomTableName() & "_tempDays"
                    newCmd.CommandText = "create table " & tempdays & "(Days datetime) "
                    newCmd.ExecuteNonQuery()
                    ' Calendar for the weekly-off, holiday and absent steps, from the start date
                    ' to one day past the restored end date; the extra day is removed near the
                    ' end.
                    Month_Calender(Reportconnection, newCmd, dt_Start, DateAdd(DateInterval.Day, 1, dt_End), tempdays, "Days", "Y")


                    Dim tempWeeklyOff As String
                    tempWeeklyOff = Create_RandomTableName() & "_Weeklyoff"
                    ' The first weekly-off day name for the employee's category.
                    newCmd.CommandText = "select distinct a.employee_id,a.category_id,b.first_weekly_off into " & tempWeeklyOff & " from employees a inner join category_master_tra b on a.category_id=b.id where a.employee_id =" & intEmpId.ToString & " "
                    newCmd.ExecuteNonQuery()

                    Dim tempW0_Days As String
                    tempW0_Days = Create_RandomTableName() & "_Weekly_Days"
                    ' Every calendar day whose full day name from Format 'dddd' equals
                    ' first_weekly_off gets 1001, so the stored names must match the names Format
                    ' returns.
                    newCmd.CommandText = "select distinct b.employee_id, days,format(days,'dddd') as day_name,format(days,'ww') as week_no,1001 as weeklyoff_status into " & tempW0_Days & " from " & tempdays & " a , " & tempWeeklyOff & " b  where  format(days,'dddd') =b.first_weekly_off "
                    newCmd.ExecuteNonQuery()
                    ' Rows on those days get 1001 in both halves, work_status and work_id; the
                    ' WHERE limits this to rows with an Indate, which leaves out the leave rows
                    ' added without one.
                    newCmd.CommandText = "update " & tempPunch & "   inner join " & tempW0_Days & "  on " & tempPunch & ".emp_id=" & tempW0_Days & ".employee_id and cdate(" & tempW0_Days & ".days)= iif(isnull(" & tempPunch & ".Indate), " & tempPunch & ".punch_month,   cdate(" & tempPunch & ".Indate))         set " & tempPunch & ".I_half=" & tempW0_Days & ".weeklyoff_status," & tempPunch & ".II_half=" & tempW0_Days & ".weeklyoff_status," & tempPunch & ".work_status=" & tempW0_Days & ".weeklyoff_status," & tempPunch & ".work_id=" & tempW0_Days & ".weeklyoff_status    where indate is not null "
                    newCmd.ExecuteNonQuery()
                    ' Adds a midnight placeholder with 1001 for each weekly-off day in the range
                    ' on which the employee has no row with an Indate.
                    newCmd.CommandText = "insert into " & tempPunch & "(emp_id,punch_month,enter_time,out_time,dev_id,punch_tag,aprved_tag,card_number,comp_id,dev_location,apl_userid,att_punchdowndate,dev_direction,dev_verify,punch_rawdate,sno,row_order,total_minute,i_half,ii_half,work_status,total_min,shift_groupid,holiday_group,leave_group,shift_id,work_id,day_status,shift_late_minute,shift_early_dep_minute,ot_minute)  SELECT   a.employee_id,days AS punch_month,days AS enter_time,days AS out_time,1 as dev_id,'Manual' as punch_tag,'A' as aprved_tag,b.card_no,b.comp_id,'' as dev_location,0 as apl_userid,days AS att_punchdowndate,'IN/OUT' as dev_direction,'' as dev_verify,days AS punch_rowdate,0 as sno,0 as row_order,0 as total_minute,weeklyoff_status as I_half,weeklyoff_status as II_half,weeklyoff_status as work_status,0 as total_min,b.shift_groupid,b.holiday_group,b.leave_group,b.shift_id,weeklyoff_status as work_id,'Full Day' as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute  FROM  " & tempW0_Days & " a inner join employees b on a.employee_id=b.employee_id where a.employee_id =" & intEmpId.ToString & "     and cdate(a.days) between cdate('" & dt_Start & "') and cdate('" & dt_End & "')  and  cdate(a.days) not in (select iif(isnull(Indate),'1900-01-01',cdate(Indate)) from " & tempPunch & " where emp_id=a.employee_id and Indate is not null) "
                    newCmd.ExecuteNonQuery()
                    Dim tempSWoff0_Days_Temp, tempWOff_day1 As String
                    tempSWoff0_Days_Temp = Create_RandomTableName() & "_Weeklyoff1"

                    ' Second weekly-off settings for the employee's category: the day name, which
                    ' occurrence in the month (weekday_no) and its day_status, taken only from
                    ' secondweeklyoff_tra rows whose date_apply equals the category's
                    ' applicable_date.
                    newCmd.CommandText = "select distinct a.employee_id,a.category_id,b.second_weekly_off,weekday_no,day_status  into " & tempSWoff0_Days_Temp & " from (( employees a inner join category_master_tra b on a.category_id=b.id) inner join secondweeklyoff_tra c on (c.category_id=b.id and b.applicable_date=c.date_apply)) where a.employee_id=" & intEmpId.ToString & "  "
                    newCmd.ExecuteNonQuery()

                    Dim Temp_W2Days, Temp_DAtes, tempW0_Days_Temp1 As String

                    Temp_W2Days = Create_RandomTableName() & "_Weeklyoff_A"
                    ' One row per category and day name, so the occurrence count below is not
                    ' multiplied by the number of configured occurrences.
                    newCmd.CommandText = "select distinct category_id,second_weekly_off into " & Temp_W2Days & " from " & tempSWoff0_Days_Temp & " "
                    newCmd.ExecuteNonQuery()

                    Temp_DAtes = Create_RandomTableName() & "_Weeklyoff_B"
                    ' Numbers each matching calendar day by occurrence: weekday_no counts days
                    ' with that name whose day of month is not later. Saturdays on 2, 9, 16, 23
                    ' and 30 get 1 to 5, and the union adds the last such date again with
                    ' weekday_no 100, so a setting of 100 selects the last occurrence.
                    newCmd.CommandText = "select M.* into " & Temp_DAtes & " from (select distinct b.category_id,a.days, format(a.days,'dddd') as day_name,(select count(*) from " & Temp_W2Days & " x inner join  " & tempdays & " y on format(y.days,'dddd') =x.second_weekly_off   where x.category_id=b.category_id and day(y.days)<=day(a.days) ) as weekday_no    from " & tempdays & " a inner join " & Temp_W2Days & " b on  format(a.days,'dddd') =b.second_weekly_off Union select b.category_id,max(a.Days) as days, b.second_weekly_off as day_name,100 as weekday_no from " & tempdays & " a inner join " & Temp_W2Days & " b on  format(a.days,'dddd')=b.second_weekly_off group by b.category_id,b.second_weekly_off) as M "
                    newCmd.ExecuteNonQuery()

                    tempW0_Days_Temp1 = Create_RandomTableName() & "_Weeklyoff_C"
                    ' Joins the configured occurrences with the numbered dates; settings 2 and 4
                    ' select the second and fourth matching weekday.
                    newCmd.CommandText = "select distinct a.employee_id,b.category_id,a.second_weekly_off,a.weekday_no,a.day_status,b.days into " & tempW0_Days_Temp1 & " from " & tempSWoff0_Days_Temp & " a inner join " & Temp_DAtes & " b on  a.weekday_no=b.weekday_no and a.category_id=b.category_id "
                    newCmd.ExecuteNonQuery()

                    tempWOff_day1 = Create_RandomTableName() & "_Weekly_Days1"

                    ' The selected dates become second weekly-off days with 1002 and the
                    ' configured day_status.
                    newCmd.CommandText = "select distinct b.employee_id, a.days, format(a.days,'dddd') as day_name,format(a.days,'ww') as week_no,1002 as weeklyoff_status,day_status into " & tempWOff_day1 & " from " & tempdays & " a inner join " & tempW0_Days_Temp1 & " b on  a.days=b.days  "
                    newCmd.ExecuteNonQuery()
                    Dim Temp_WO2Schedule As String

                    Temp_WO2Schedule = Create_RandomTableName() & "_WO2_EmpSchedule"
                    ' Schedule days in the range for all employees, in the same layout as the
                    ' table above, with curr_shift_id in the weeklyoff_status column.
                    newCmd.CommandText = "select employee_id,month_date as days,format(month_date,'dddd') as day_name ,format(month_date,'ww') as week_no,curr_shift_id as weeklyoff_status,'Full Day' as day_status into " & Temp_WO2Schedule & " from emp_shift_schedule where cdate(month_date) between cdate('" & dt_Start & "') and cdate('" & dt_End & "')"
                    newCmd.ExecuteNonQuery()

                    ' A configured second-off day is removed when its date appears in any schedule
                    ' row and its employee has any schedule row; the two conditions are checked
                    ' independently.
                    newCmd.CommandText = "delete from " & tempWOff_day1 & " where days in (select distinct days from " & Temp_WO2Schedule & ") and employee_id in (select distinct employee_id from " & Temp_WO2Schedule & ")"
                    newCmd.ExecuteNonQuery()
                    ' Schedule days whose shift id is 1002 are added back as second weekly offs;
                    ' select * works because both tables have the same columns in the same order.
                    newCmd.CommandText = "insert into " & tempWOff_day1 & " select * from " & Temp_WO2Schedule & " where weeklyoff_status=1002"
                    newCmd.ExecuteNonQuery()

                    ' Rows with an Indate on these days take the day's code in both halves,
                    ' work_status and work_id, along with the configured day_status.
                    newCmd.CommandText = "update " & tempPunch & "  inner join  " & tempWOff_day1 & " on   " & tempPunch & ".emp_id=" & tempWOff_day1 & ".employee_id and  cdate(" & tempWOff_day1 & ".days)= iif(isnull(" & tempPunch & ".Indate), " & tempPunch & ".punch_month,   cdate(" & tempPunch & ".Indate))      set I_half=" & tempWOff_day1 & ".weeklyoff_status,II_half=" & tempWOff_day1 & ".weeklyoff_status,work_status=" & tempWOff_day1 & ".weeklyoff_status,work_id=" & tempWOff_day1 & ".weeklyoff_status," & tempPunch & ".day_status=" & tempWOff_day1 & ".day_status  where indate is not null "
                    newCmd.ExecuteNonQuery()

                    ' Adds placeholder rows for second weekly-off days in the range on which the
                    ' employee has no row.
                    newCmd.CommandText = "insert into " & tempPunch & "(emp_id,punch_month,enter_time,out_time,dev_id,punch_tag,aprved_tag,card_number,comp_id,dev_location,apl_userid,att_punchdowndate,dev_direction,dev_verify,punch_rawdate,sno,row_order,total_minute,i_half,ii_half,work_status,total_min,shift_groupid,holiday_group,leave_group,shift_id,work_id,day_status,shift_late_minute,shift_early_dep_minute,ot_minute)      SELECT  a.employee_id,days AS punch_month,days AS enter_time,days AS out_time,1 as dev_id,'Manual' as punch_tag,'A' as aprved_tag,b.card_no,b.comp_id,'' as dev_location,0 as apl_userid,days AS att_punchdowndate,'IN/OUT' as dev_direction,'' as dev_verify,days AS punch_rowdate,0 as sno,0 as row_order,0 as total_minute,weeklyoff_status as I_half,weeklyoff_status as II_half,weeklyoff_status as work_status,0 as total_min,b.shift_groupid,b.holiday_group,b.leave_group,b.shift_id,weeklyoff_status as work_id, day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute   FROM  " & tempWOff_day1 & " a inner join employees b on a.employee_id=b.employee_id where a.employee_id =" & intEmpId.ToString & "   and cdate(a.days) between cdate('" & dt_Start & "') and cdate('" & dt_End & "')  and cdate(a.days) not in (select R.indate from(select iif(isnull(indate),'1900-01-01', cdate(Indate)) as indate,emp_id from " & tempPunch & " where Indate is not null) as R  where R.emp_id=a.employee_id)"
                    newCmd.ExecuteNonQuery()

                    'Inserting Holiday dates
                    Dim tempholiday As String
                    tempholiday = Create_RandomTableName() & "_Holiday"
                    ' Holiday dates of the employee's holiday group, with no range filter; the
                    ' insert below applies the range.
                    newCmd.CommandText = "select a.holiday_date as holidayDate,b.id as holidaygrp,c.employee_id into " & tempholiday & "  from (( holiday_master a inner join holidaygroup_master b on a.id=b.holiday_id ) inner join employees c on c.holiday_group=b.id ) where c.employee_id=" & intEmpId.ToString & " "
                    newCmd.ExecuteNonQuery()

                    ' Rows with an Indate on a group holiday get 1003 in both halves, work_status
                    ' and work_id, replacing any weekly-off code set above for the same date.
                    newCmd.CommandText = "update  " & tempPunch & " inner join " & tempholiday & "  on " & tempPunch & ".emp_id=" & tempholiday & ".employee_id and cdate(" & tempholiday & ".holidayDate)=cdate(" & tempPunch & ".Indate) set  I_half=1003,II_half=1003,work_status=1003,work_id=1003  where indate is not null "
                    newCmd.ExecuteNonQuery()

                    ' Adds placeholder rows for group holidays in the range that have no row.
                    newCmd.CommandText = "insert into  " & tempPunch & "(emp_id,punch_month,enter_time,out_time,dev_id,punch_tag,aprved_tag,card_number,comp_id,dev_location,apl_userid,att_punchdowndate,dev_direction,dev_verify,punch_rawdate,sno,row_order,total_minute,i_half,ii_half,work_status,total_min,shift_groupid,holiday_group,leave_group,shift_id,work_id,day_status,shift_late_minute,shift_early_dep_minute,ot_minute) SELECT   a.employee_id,holidayDate AS punch_month,holidayDate AS enter_time,holidayDate AS out_time,1 as dev_id,'Manual' as punch_tag,'A' as aprved_tag,b.card_no,b.comp_id,'' as dev_location,0 as apl_userid,holidayDate AS att_punchdowndate,'IN/OUT' as dev_direction,'' as dev_verify,holidayDate AS punch_rowdate,0 as sno,0 as row_order,0 as total_minute,1003 as I_half,1003 as II_half,1003 as work_status,0 as total_min,b.shift_groupid,b.holiday_group,b.leave_group,b.shift_id,1003 as work_id, 'Full Day' as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute  FROM    " & tempholiday & " a inner join employees b on a.employee_id=b.employee_id and a.holidaygrp=b.holiday_group where a.employee_id =" & intEmpId.ToString & "    and cdate(a.holidayDate) between  cdate('" & dt_Start & "') and cdate('" & dt_End & "')  and cdate(a.holidayDate) not in (select R.indate from(select cdate(Indate) as indate,emp_id from " & tempPunch & " where Indate is not null) as R  where R.emp_id=a.employee_id)"
                    newCmd.ExecuteNonQuery()

                    'Making punchrecord based on empschedule
                    newCmd.CommandText = "insert into  " & tempPunch & "(emp_id,punch_month,enter_time,out_time,dev_id,punch_tag,aprved_tag,card_number,comp_id,dev_location,apl_userid,att_punchdowndate,dev_direction,dev_verify,punch_rawdate,sno,row_order,total_minute,i_half,ii_half,work_status,total_min,shift_groupid,holiday_group,leave_group,shift_id,work_id,day_status,shift_late_minute,shift_early_dep_minute,ot_minute) select  M.emp_id, M.punch_month, M.enter_time, M.out_time,M.dev_id,M.punch_tag,M.aprved_tag,M.card_number,M.comp_id,M.dev_location,M.apl_userid, M.att_punchdowndate,M.dev_direction,M.dev_verify, M.punch_rawdate,M.sno,M.row_order,M.total_minute, 1004 as i_half,1004 as ii_half,1004 as work_status,0 as tot_min,M.shift_groupid,M.holiday_group,M.leave_group,  iif(format(M.enter_time,'yyyy/MM/dd')=format(c.month_date,'yyyy/MM/dd') , c.curr_shift_id , d.shift_id ) as shift_id,1004 as work_id,'Full Day' as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute  from (( select distinct b.emp_id, a.days as punch_month, a.days as enter_time, a.days as out_time,b.dev_id,'Manual' as punch_tag,'A' as aprved_tag,b.card_number,b.comp_id,'' as dev_location,0 as apl_userid, a.days as att_punchdowndate,'' as dev_direction,'' as dev_verify, a.days as punch_rawdate,0 as sno,0 as row_order,0 as total_minute, 1004 as i_half,1004 as ii_half,1004 as work_status,0 as tot_min,b.shift_groupid,b.holiday_group,b.leave_group, 1004 as work_id,'Full Day' as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute   from " & tempdays & " a ,  " & tempPunch & " b where cdate(format(a.days,'yyyy/MM/dd'))  not in   (select  iif(indate is null , cdate(format(enter_time,'yyyy/MM/dd')) , cdate(indate) )  from  " & tempPunch & " where emp_id=b.emp_id) and a.days between cdate('" & dt_Start & "') and cdate('" & dt_End & "') order by emp_id,days ) as M  left  join emp_shift_schedule c on (format(M.enter_time,'d')=format(c.month_date,'d') and M.emp_id=c.employee_id))   left  join employees d on M.emp_id=d.employee_id"
                    ' Absent placeholders: each calendar date in the range that none of the
                    ' employee's rows covers, by Indate or by enter_time's date when Indate is
                    ' null, gets a 1004 row. Dates come from a cross join with tempPunch, so an
                    ' employee with no row at all gets none here. The schedule join compares
                    ' Format 'd', the day of the month, and the iif then takes the scheduled shift
                    ' only when the full dates match, else the default shift.
                    newCmd.ExecuteNonQuery()
                    ' Schedule ids above 1000 on a date override work_id for that date.
                    newCmd.CommandText = "update " & tempPunch & "   inner join emp_shift_schedule on  (emp_shift_schedule.employee_id=" & tempPunch & ".emp_id and format(emp_shift_schedule.month_date,'yyyy/MM/dd')=format(" & tempPunch & ".enter_time,'yyyy/MM/dd') and emp_shift_schedule.curr_shift_id>1000)  set work_id= emp_shift_schedule.curr_shift_id"
                    newCmd.ExecuteNonQuery()
                    ' Dates after left_date or before join_date become 1007, with 1900-01-01
                    ' treated as not set; the final true case of Switch keeps the existing
                    ' work_id.
                    newCmd.CommandText = "update " & tempPunch & "   inner join employees on " & tempPunch & ".emp_id=employees.employee_id set work_id=switch(cdate(format(" & tempPunch & ".enter_time,'yyyy/MM/dd') )>cdate(format(employees.left_date,'yyyy/MM/dd') ) and (cdate(employees.left_date) <> cdate('1900-01-01'))  , 1007 ,cdate(format(" & tempPunch & ".enter_time,'yyyy/MM/dd'))< cdate(format(employees.join_date,'yyyy/MM/dd')) and (cdate(employees.join_date) <> cdate('1900-01-01')) , 1007 ,true, work_id)  "
                    newCmd.ExecuteNonQuery()

                    ' punch_month becomes the first of its month, built as month/01/year text and
                    ' parsed back by CDate, so the result depends on a month-first date order.
                    newCmd.CommandText = "update " & tempPunch & "  set punch_month=cdate(cstr(month(punch_month)) & '/01' & '/' + cstr(year(punch_month)))   "
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "update " & tempPunch & " inner join employees  on employees.employee_id=" & tempPunch & ".emp_id set " & tempPunch & ".comp_id=employees.comp_id  "
                    newCmd.ExecuteNonQuery()

                    'Attendance last table
                    Dim Empatt As String
                    Empatt = Create_RandomTableName() & "_Daily_att"
                    ' Worked day-shift days: rows with work_id 1005 on a 'D' shift are grouped per
                    ' employee, card and Indate, keeping the first in, the last out and the summed
                    ' minutes, with the group maximum for the other columns.
                    newCmd.CommandText = "select distinct cdate(max(a.indate)) as Att_month,a.emp_id,a.card_number , min(a.enter_time) as enter_time, max(a.out_time) as out_time, sum(a.total_min) as tot_min ,max(a.dev_id) as dev_id,max(a.punch_tag) as punch_tag,max(a.aprved_tag) as aprved_tag,max(a.apl_userid) as apl_userid ,max(a.comp_id) as comp_id,max(a.work_status) as work_status,'N' as continu_work,max(a.shift_groupid) as shift_groupid,  max(a.shift_id) as shift_id,0 as break_minute, sum(a.ot_minute) as ot_minute, max(a.shift_late_minute) as shift_late_minute ,max(a.shift_early_dep_minute) as early_dep_minute ,'NO' as apply_short_leave,'' as Remarks,max(a.work_id) as work_id,max(a.day_status) as day_status   into  " & Empatt & " from " & tempPunch & " a inner join shift_master b on (a.shift_id=b.id and b.shift_status='D' and work_id=1005)  group by a.emp_id,a.card_number, a.indate "
                    newCmd.ExecuteNonQuery()
                    ' Fills Indate for the rows added without one, using enter_time; the night
                    ' grouping and absent checks below group and compare by Indate.
                    newCmd.CommandText = "update " & tempPunch & " set indate=format(enter_time,'Short Date') where indate is null"
                    newCmd.ExecuteNonQuery()
                    Dim empatt_Night As String
                    empatt_Night = Create_RandomTableName() & "_Daily_att_Night"
                    ' Same grouping for worked rows on night shifts; their Indate is the shift's
                    ' date, so a shift crossing midnight becomes a single day.
                    newCmd.CommandText = "select distinct cdate(max(a.indate)) as Att_month,a.emp_id,a.card_number, min(a.enter_time) as enter_time, max(a.out_time) as out_time, sum(a.total_min) as tot_min ,max(a.dev_id) as dev_id,max(a.punch_tag) as punch_tag,max(a.aprved_tag) as aprved_tag,max(a.apl_userid) as apl_userid ,max(a.comp_id) as comp_id,max(a.work_status) as work_status,'N' as continu_work,max(a.shift_groupid) as shift_groupid, max(a.shift_id) as shift_id,0 as break_minute, sum(a.ot_minute) as ot_minute, max(a.shift_late_minute) as shift_late_minute ,max(a.shift_early_dep_minute) as early_dep_minute ,'NO' as apply_short_leave,'' as Remarks,max(a.work_id) as work_id,max(a.day_status) as day_status  into " & empatt_Night & " from " & tempPunch & " a inner join shift_master b on (a.shift_id=b.id  and b.shift_status='N' and work_id=1005)  group by a.emp_id,a.card_number,a.indate"
                    newCmd.ExecuteNonQuery()

                    'Absent Adding
                    ' Missing Absent dates adding
                    newCmd.CommandText = "insert into  " & tempPunch & "(emp_id,punch_month,indate,enter_time,out_time,dev_id,punch_tag,aprved_tag,card_number,comp_id,dev_location,apl_userid,att_punchdowndate,dev_direction,dev_verify,punch_rawdate,sno,row_order,total_minute,i_half,ii_half,work_status,total_min,shift_groupid,holiday_group,leave_group,shift_id,work_id,day_status,shift_late_minute,shift_early_dep_minute,ot_minute)   select distinct b.emp_id, b.punch_month,format(a.days,'Short Date') as indate, a.days as enter_time, a.days as out_time,b.dev_id,'Manual' as punch_tag,'A' as aprved_tag,b.card_number,b.comp_id,'' as dev_location,0 as apl_userid, a.days as att_punchdowndate,'' as dev_direction,'' as dev_verify, a.days as punch_rawdate,0 as sno,0 as row_order,0 as total_minute,1004 as i_half,1004 as ii_half,1004 as work_status,0 as tot_min,b.shift_groupid,b.holiday_group,b.leave_group,b.shift_id,1004 as work_id,'Full Day' as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute from " & tempdays & " a, " & tempPunch & " b where cdate(format(a.days,'Short Date'))  not in (select  cdate(indate) from  " & tempPunch & " where emp_id=b.emp_id) "
                    ' A second absent pass over the whole calendar, extra day included, now that
                    ' every row has an Indate; the new rows get an explicit Indate and 1004.
                    newCmd.ExecuteNonQuery()

                    Dim Absent_table As String
                    Absent_table = Create_RandomTableName() & "_Daily_att_absent"
                    ' absent tables added
                    newCmd.CommandText = "select distinct cdate(max(a.indate)) as Att_month,a.emp_id,a.card_number, min(a.enter_time) as enter_time, max(a.out_time) as out_time, sum(a.total_min) as tot_min ,max(a.dev_id) as dev_id,max(a.punch_tag) as punch_tag,max(a.aprved_tag) as aprved_tag,max(a.apl_userid) as apl_userid ,max(a.comp_id) as comp_id,max(a.work_status) as work_status,'N' as continu_work,max(a.shift_groupid) as shift_groupid, max(a.shift_id) as shift_id,0 as break_minute, sum(a.ot_minute) as ot_minute, max(a.shift_late_minute) as shift_late_minute ,max(a.shift_early_dep_minute) as early_dep_minute ,'NO' as apply_short_leave,'' as Remarks,max(a.work_id) as work_id,max(a.day_status) as day_status  into " & Absent_table & " from " & tempPunch & " a inner join shift_master b on ((a.shift_id=b.id or a.shift_id=1001 or a.shift_id=1002)  and a.work_id<>1005 )  group by a.emp_id,a.card_number,a.indate"
                    ' All non-worked rows (work_id other than 1005) grouped per day; a shift id of
                    ' 1001 or 1002 matches every shift_master row, and the grouping collapses
                    ' those copies.
                    newCmd.ExecuteNonQuery()

                    ' Absent and night days are appended to the day-shift table; select * relies
                    ' on all three tables having been built with the same column list.
                    newCmd.CommandText = "insert into " & Empatt & " select * from " & Absent_table & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "insert into " & Empatt & " select * from " & empatt_Night & ""
                    newCmd.ExecuteNonQuery()
                    'Holiday working
                    newCmd.CommandText = "update (" & Empatt & "  a inner join SpecialHolidayEntry b on (a.emp_id=b.employee_id)) inner join holiday_master c on (b.holiday_id=c.id)  set a.work_status=1003,a.work_id=1003 where cdate(a.Att_month)=cdate(c.holiday_date)"
                    newCmd.ExecuteNonQuery()

                    ' date wise difference
                    newCmd.CommandText = "update " & Empatt & " set  tot_min=datediff('n',enter_time,out_time)"
                    newCmd.ExecuteNonQuery()

                    'Absent rules
                    Dim Temp_Absent_1, Temp_Absent_2, Temp_Absent_3, Temp_Absent_1_H, Temp_Absent_2_H, Temp_Absent_3_H As String

                    'Rule 3 working
                    Temp_Absent_1 = Create_RandomTableName() & "_absent_before"
                    ' Rule 3, first half: weekly-off days (1001, 1002) whose previous day exists
                    ' with a work_id outside 1003, 1005, 1006 and 1007, for categories with rule 3
                    ' applied.
                    newCmd.CommandText = "select distinct b.* into " & Temp_Absent_1 & "  from (((" & Empatt & "  a inner join " & Empatt & " b on (a.emp_id=b.emp_id and b.work_id in (1001,1002))) inner join employees c on b.emp_id=c.employee_id) inner join category_master_tra d on (c.category_id=d.id and d.rule_id=3 and d.applied=1 )) where  cdate(format(b.enter_time,'Short Date'))=dateadd('d',1,cdate(format(a.enter_time,'Short Date')) ) and a.work_id not in (1003,1005,1006,1007)"
                    newCmd.ExecuteNonQuery()

                    Temp_Absent_2 = Create_RandomTableName() & "_absent_after"
                    ' Second half: weekly-off days whose next day has such a work_id.
                    newCmd.CommandText = "select distinct b.* into " & Temp_Absent_2 & "  from (((" & Empatt & "  a inner join " & Empatt & " b on (a.emp_id=b.emp_id and b.work_id in (1001,1002))) inner join employees c on b.emp_id=c.employee_id) inner join category_master_tra d on (c.category_id=d.id and d.rule_id=3 and d.applied=1 )) where  cdate(format(b.enter_time,'Short Date'))=dateadd('d',-1,cdate(format(a.enter_time,'Short Date')) ) and a.work_id not in (1003,1005,1006,1007)"
                    newCmd.ExecuteNonQuery()

                    Temp_Absent_3 = Create_RandomTableName() & "_Rule_3"
                    ' Days in both sets are weekly offs with such a day on each side; 1004 on
                    ' Saturday, 1001 on Sunday and 1004 on Monday select the Sunday.
                    newCmd.CommandText = "select a.* into " & Temp_Absent_3 & " from " & Temp_Absent_1 & " a inner join " & Temp_Absent_2 & " b on (a.emp_id=b.emp_id and a.att_month=b.att_month) "
                    newCmd.ExecuteNonQuery()

                    ' Those enclosed weekly-off days become 1004, matched by employee and exact
                    ' enter_time.
                    newCmd.CommandText = "update " & Empatt & " inner join  " & Temp_Absent_3 & "  on (" & Temp_Absent_3 & ".emp_id=" & Empatt & ".emp_id and " & Temp_Absent_3 & ".enter_time=" & Empatt & ".enter_time) set " & Empatt & ".work_id=1004  "
                    newCmd.ExecuteNonQuery()

                    'rule 21
                    Temp_Absent_1_H = Create_RandomTableName() & "_absent_before_H"
                    ' Rule 21, the same test for holidays (1003) whose neighbours have a work_id
                    ' outside 1001, 1002, 1005, 1006 and 1007.
                    newCmd.CommandText = "select distinct b.* into " & Temp_Absent_1_H & "  from (((" & Empatt & "  a inner join " & Empatt & " b on (a.emp_id=b.emp_id and b.work_id =1003)) inner join employees c on b.emp_id=c.employee_id) inner join category_master_tra d on (c.category_id=d.id and d.rule_id=21 and d.applied=1 )) where  cdate(format(b.enter_time,'Short Date'))=dateadd('d',1,cdate(format(a.enter_time,'Short Date')) ) and a.work_id not in (1001,1002,1005,1006,1007)"
                    newCmd.ExecuteNonQuery()

                    Temp_Absent_2_H = Create_RandomTableName() & "_absent_after_H"
                    newCmd.CommandText = "select distinct b.* into " & Temp_Absent_2_H & "  from (((" & Empatt & "  a inner join " & Empatt & " b on (a.emp_id=b.emp_id and b.work_id =1003)) inner join employees c on b.emp_id=c.employee_id) inner join category_master_tra d on (c.category_id=d.id and d.rule_id=21 and d.applied=1 )) where  cdate(format(b.enter_time,'Short Date'))=dateadd('d',-1,cdate(format(a.enter_time,'Short Date')) ) and a.work_id not in (1001,1002,1005,1006,1007)"
                    newCmd.ExecuteNonQuery()

                    Temp_Absent_3_H = Create_RandomTableName() & "_Rule_21"
                    newCmd.CommandText = "select a.* into " & Temp_Absent_3_H & " from " & Temp_Absent_1_H & " a inner join " & Temp_Absent_2_H & " b on (a.emp_id=b.emp_id and a.att_month=b.att_month)"
                    newCmd.ExecuteNonQuery()

                    ' Enclosed holidays become 1004.
                    newCmd.CommandText = "update " & Empatt & "  inner join " & Temp_Absent_3_H & "  on " & Temp_Absent_3_H & ".emp_id=" & Empatt & ".emp_id and " & Temp_Absent_3_H & ".enter_time=" & Empatt & ".enter_time  set " & Empatt & ".work_id=1004  "
                    newCmd.ExecuteNonQuery()


                    'break need 
                    Dim temp_Broknum, Temp_Break, Temp_Break_Rule7, Temp_intime, Temp_outtime, Temp_common, Temp_Rule_7, Temp_Rule_20, Temp_breakshift_A, Temp_breakshift As String

                    temp_Broknum = Create_RandomTableName() & "_punch_break"

                    ' Numbers each punch within its Indate and records Day_No, the Indate's day of
                    ' month from Format 'd'; the break steps match days by this number alone.
                    newCmd.CommandText = "select distinct punch_month,emp_id,att_punchrecdate, format(cdate(indate),'d') as Day_No,(select count(*) from " & emppunchtable & "  where emp_id=a.emp_id and indate=a.indate  and att_punchrecdate<=a.att_punchrecdate) as sno ,shift_id into " & temp_Broknum & " from  " & emppunchtable & " a order by emp_id,att_punchrecdate "
                    newCmd.ExecuteNonQuery()

                    Temp_Break_Rule7 = Create_RandomTableName() & "_Rule_7"
                    ' Rule 7 punched breaks: an even-numbered punch followed by the next
                    ' odd-numbered one on the same day forms a break from the out punch to the
                    ' return punch; punches 09:00, 13:00, 13:40 and 18:00 give one break, 13:00 to
                    ' 13:40.
                    newCmd.CommandText = "select distinct a.punch_month,a.emp_id,a.Day_No,a.att_punchrecdate as outtime,b.att_punchrecdate as intime,a.shift_id into " & Temp_Break_Rule7 & " from (( " & temp_Broknum & " a inner join " & temp_Broknum & " b on (a.emp_id=b.emp_id and a.Day_No=b.Day_No and a.sno mod 2=0 and b.sno mod 2=1 and b.sno>1 and a.sno+1=b.sno)) inner join employees c on b.emp_id=c.employee_id ) inner join category_master_tra d on (c.category_id=d.id and d.rule_id=7 and d.applied=1)  "
                    newCmd.ExecuteNonQuery()

                    Temp_Break = Create_RandomTableName() & "_breakpunch"
                    ' Ranks each punched break within its day, stores its length in tot_min, and
                    ' starts final_min at 0.
                    newCmd.CommandText = "select (select count(*) from " & Temp_Break_Rule7 & "  where emp_id=a.emp_id and outtime<=a.outtime and day_no=a.day_no) as sno,*,DATEDIFF('n',outtime,intime) as tot_min,0 as final_min into " & Temp_Break & "  from  " & Temp_Break_Rule7 & " a "
                    newCmd.ExecuteNonQuery()
                    Temp_breakshift_A = Create_RandomTableName() & "_breakshift_A"
                    ' Rule 20 scheduled breaks from shiftbreak_dtl for each attendance day on the
                    ' same shift, placed on the attendance date, or on the next date when the
                    ' shift is a night shift and the break starts earlier in the day than the
                    ' shift. A 22:00 night shift with a 02:00–02:30 break on 5 Mar gives 6 Mar
                    ' 02:00–02:30.
                    newCmd.CommandText = "select distinct att.emp_id,a.sno,a.shift_id,day(att.att_month) as day_no,a.name,a.total_minute,a.applicable_month,iif((e.shift_status='N' and (format(a.start_time,'Short Time')<format(e.shift_start,'Short Time') )),cdate((format(dateadd('d',1,att.att_month),'Short Date') &' '& format(a.start_time,'Short Time'))),cdate((format(att.att_month,'Short Date') &' '& format(a.start_time,'Short Time')))  ) as start_time,iif((e.shift_status='N' and (format(a.start_time,'Short Time')<format(e.shift_start,'Short Time') )), cdate((format(dateadd('d',1,att.att_month),'Short Date') &' '& format(a.end_time,'Short Time'))),cdate((format(att.att_month,'Short Date') &' '& format(a.end_time,'Short Time'))) ) as end_time  into " & Temp_breakshift_A & " from (((shiftbreak_dtl a inner join " & Empatt & " att on a.shift_id=att.shift_id ) inner join shift_master e on a.shift_id=e.id) inner join employees c on att.emp_id=c.employee_id) inner join category_master_tra d on (c.category_id=d.id and d.rule_id=20 and d.applied=1)"
                    newCmd.ExecuteNonQuery()

                    Temp_breakshift = Create_RandomTableName() & "_breakshift"
                    ' Minutes of each scheduled break inside the day's in–out span, for breaks
                    ' with an edge strictly inside it: if the span ends before the break ends,
                    ' break start to out time; else if it starts after the break starts, in time
                    ' to break end; else the whole break. A span of 09:00–13:15 and a break of
                    ' 13:00–13:30 give 15.
                    newCmd.CommandText = "select a.emp_id,a.sno,a.shift_id,a.day_no,a.name,a.total_minute as brk_min,a.applicable_month,a.start_time,a.end_time,b.enter_time,b.out_time,switch (b.out_time<a.end_time,datediff('n',a.start_time,b.out_time), b.enter_time>a.start_time,datediff('n',b.enter_time,a.end_time), (b.enter_time<a.start_time and b.out_time>a.end_time),a.total_minute) as total_minute into " & Temp_breakshift & " from " & Temp_breakshift_A & "  a inner join " & Empatt & " b on a.emp_id=b.emp_id and a.day_no=day(b.att_month) and ((a.start_time>b.enter_time and a.start_time<b.out_time) or (a.end_time>b.enter_time and a.end_time<b.out_time))"
                    newCmd.ExecuteNonQuery()

                    Temp_outtime = Create_RandomTableName() & "_outtime"
                    ' Punched breaks whose out punch falls inside a scheduled break window.
                    newCmd.CommandText = "select distinct a.*,b.sno as shift_sno,b.start_time,b.end_time into " & Temp_outtime & " from " & Temp_Break & " a inner join " & Temp_breakshift & " b on (a.shift_id=b.shift_id and clng(a.day_no)=clng(b.day_no)) where cdate(a.outtime)>=cdate(b.start_time) and cdate(a.outtime)<=cdate(b.end_time) "
                    newCmd.ExecuteNonQuery()

                    Dim Temp_outtime_Final As String
                    Temp_outtime_Final = Create_RandomTableName() & "_outtime_final"
                    ' For those, f_min is the minutes from the out punch to the window's end, the
                    ' part the scheduled break already counts; a.sno = b.sno pairs breaks by their
                    ' rank numbers.
                    newCmd.CommandText = "select distinct a.*,DATEDIFF('n', a.outtime,b.end_time) as f_min into " & Temp_outtime_Final & " from (" & Temp_Break & " a inner join " & Temp_breakshift & " b on (a.shift_id=b.shift_id  and a.emp_id=b.emp_id and clng(a.Day_No)=clng(b.Day_No) and a.sno=b.sno) ) inner join " & Temp_outtime & " c on (b.shift_id=c.shift_id and b.emp_id=c.emp_id  and b.sno=c.shift_sno  and clng(b.Day_No)=clng(c.Day_No) ) "
                    newCmd.ExecuteNonQuery()

                    Temp_intime = Create_RandomTableName() & "_intime"
                    ' Punched breaks whose return punch falls inside a scheduled break window.
                    newCmd.CommandText = "select distinct a.*,b.sno as shift_sno,b.start_time,b.end_time  into " & Temp_intime & " from " & Temp_Break & " a inner join " & Temp_breakshift & " b on (a.shift_id=b.shift_id and clng(a.day_no)=clng(b.day_no)) where cdate(a.intime)>=cdate(b.start_time) and cdate(a.intime)<=cdate(b.end_time) "
                    newCmd.ExecuteNonQuery()

                    Dim Temp_intime_Final As String
                    Temp_intime_Final = Create_RandomTableName() & "_intime_final"
                    ' For those, f_min is the minutes from the window's start to the return punch.
                    newCmd.CommandText = "select distinct a.*,DATEDIFF('n', b.start_time,a.intime) as f_min into " & Temp_intime_Final & " from ( " & Temp_Break & " a inner join " & Temp_breakshift & " b on (a.shift_id=b.shift_id and a.emp_id=b.emp_id and clng(a.Day_No)=clng(b.Day_No) and a.sno=b.sno)) inner join " & Temp_intime & " c on (b.shift_id=c.shift_id and b.emp_id=c.emp_id  and b.sno=c.shift_sno   and clng(b.Day_No)=clng(c.Day_No)) "
                    newCmd.ExecuteNonQuery()


                    Temp_common = Create_RandomTableName() & "_commontime"
                    ' Both overlap kinds in one table; UNION drops rows that are identical in
                    ' both.
                    newCmd.CommandText = "select M.* into " & Temp_common & " from(select *  from " & Temp_outtime_Final & " union select * from " & Temp_intime_Final & ") as M  "
                    newCmd.ExecuteNonQuery()

                    ' final_min is the punched break minus the part already covered by a scheduled
                    ' break, so that part is not subtracted twice: a punched break 13:10–13:50 (40
                    ' minutes) against a window of 13:00–13:30 has f_min 20 and final_min 20.
                    newCmd.CommandText = "update " & Temp_Break & "  inner join " & Temp_common & "  on " & Temp_Break & ".emp_id=" & Temp_common & ".emp_id and " & Temp_Break & ".Day_No=" & Temp_common & ".Day_No and " & Temp_Break & ".sno=" & Temp_common & ".sno set " & Temp_Break & ".final_min=iif(isnull((" & Temp_Break & ".tot_min-" & Temp_common & ".f_min)),0,(" & Temp_Break & ".tot_min-" & Temp_common & ".f_min)) "
                    newCmd.ExecuteNonQuery()

                    ' Any final_min still 0, whether no overlap matched or the difference came out
                    ' exactly zero, is reset to the whole punched break.
                    newCmd.CommandText = "update " & Temp_Break & "  set final_min=tot_min where final_min=0 "
                    newCmd.ExecuteNonQuery()

                    'Rule 7 + Rule 20 with only Task Break
                    Temp_Rule_7 = Create_RandomTableName() & "_Rule_7_20"
                    ' Total punched break minutes per employee, day number and shift.
                    newCmd.CommandText = "select emp_id,day_no,shift_id,SUM(final_min) as tot_break into " & Temp_Rule_7 & " from " & Temp_Break & " group by emp_id,day_no,shift_id  "
                    newCmd.ExecuteNonQuery()
                    Temp_Rule_20 = Create_RandomTableName() & "_Rule_20"
                    ' Total scheduled break minutes inside the span per employee, shift and day
                    ' number.
                    newCmd.CommandText = "select emp_id,shift_id,day_no,SUM(total_minute) as tot_break into " & Temp_Rule_20 & " from " & Temp_breakshift & " group by emp_id,shift_id,day_no "
                    newCmd.ExecuteNonQuery()

                    ' Inbetween shift break completely removal in person total minute
                    newCmd.CommandText = "update " & Empatt & "   inner join " & Temp_Rule_7 & "  on " & Empatt & ".emp_id=" & Temp_Rule_7 & ".emp_id and format(" & Empatt & ".enter_time,'d')=" & Temp_Rule_7 & ".day_no and " & Empatt & ".tot_min>=" & Temp_Rule_7 & ".tot_break  set  " & Empatt & ".tot_min=" & Empatt & ".tot_min-" & Temp_Rule_7 & ".tot_break, break_minute=" & Temp_Rule_7 & ".tot_break "
                    newCmd.ExecuteNonQuery()

                    ' Scheduled breaks are subtracted the same way; where both kinds apply,
                    ' break_minute ends up holding the scheduled total.
                    newCmd.CommandText = "update " & Empatt & "   inner join " & Temp_Rule_20 & "  on " & Empatt & ".emp_id=" & Temp_Rule_20 & ".emp_id and clng(format(" & Empatt & ".att_month,'d'))=clng(" & Temp_Rule_20 & ".day_no) and " & Empatt & ".tot_min>=" & Temp_Rule_20 & ".tot_break  set  " & Empatt & ".tot_min=" & Empatt & ".tot_min-" & Temp_Rule_20 & ".tot_break, break_minute=" & Temp_Rule_20 & ".tot_break "
                    newCmd.ExecuteNonQuery()
                    ' end of break

                    'Shift Late or Early Deduction
                    Dim temp_shift_late_early As String
                    temp_shift_late_early = Create_RandomTableName() & "_Shift_Late_Early"
                    ' Late and early minutes for worked, weekly-off and holiday days: Shift_Late
                    ' is the in time of day minus the shift start, positive when late. Shift_early
                    ' is the shift end minus the out time of day for day shifts and for night
                    ' shifts left the next day, otherwise the minutes from the out time to the
                    ' next day's shift end. A 09:00–18:00 shift with in 09:20 and out 17:45 gives
                    ' late 20 and early 15.
                    newCmd.CommandText = "select distinct b.emp_id,b.enter_time,b.out_time,cdate(format(b.enter_time,'Short Date') &' '& format(a.shift_start,'Short Time')) as shift_start, cdate(format(b.out_time,'Short Date') &' '& format(a.shift_end,'Short Time') ) as shift_end,  datediff('n',cdate(format(a.shift_start,'Short Time')),cdate(format(b.enter_time,'Short Time'))) as Shift_Late, iif(a.shift_status = 'D' , datediff('n',cdate(format(b.out_time,'Short Time')),cdate(format(a.shift_end,'Short Time') ))  ,iif(datediff('d',enter_time,out_time) = 1 , datediff('n',cdate(format(b.out_time,'Short Time')),cdate(format(a.shift_end,'Short Time') ))   , datediff('n',b.out_time,cdate(format(dateadd('d',1,b.out_time),'Short Date') &' '& format(a.shift_end,'Short Time'))) )) as Shift_early,c.category_id  into " & temp_shift_late_early & "     from (( shift_master a inner join " & Empatt & " b on (a.id=b.shift_id  and (b.work_id=1005 or b.work_id=1001 or b.work_id=1002 or b.work_id=1003))  ) inner join employees c on c.employee_id=b.emp_id ) inner join  category_master_tra d on d.id=c.category_id  order by b.emp_id "
                    newCmd.ExecuteNonQuery()
                    'Arriving Late or Early less deducting min in total working day
                    newCmd.CommandText = "update (" & Empatt & "  inner join  " & temp_shift_late_early & "   on  (" & temp_shift_late_early & ".emp_id=" & Empatt & ".emp_id and day(" & temp_shift_late_early & ".enter_time)=day(" & Empatt & ".att_month)))  inner join  category_master_tra  on (category_master_tra.id=" & temp_shift_late_early & ".category_id and ((category_master_tra.rule_id=12 and " & temp_shift_late_early & ".Shift_Late>category_master_tra.time_value) or (category_master_tra.rule_id=5 and " & temp_shift_late_early & ".Shift_Late<-(category_master_tra.time_value))))  set " & Empatt & ".shift_late_minute=" & temp_shift_late_early & ".Shift_Late  "
                    newCmd.ExecuteNonQuery()
                    ' Early departure is stored the same way, with rule 13 for leaving early and
                    ' rule 6 for leaving late, which gives a negative value.
                    newCmd.CommandText = "update (" & Empatt & "  inner join  " & temp_shift_late_early & "   on  (" & temp_shift_late_early & ".emp_id=" & Empatt & ".emp_id and day(" & temp_shift_late_early & ".enter_time)=day(" & Empatt & ".att_month)))  inner join  category_master_tra  on (category_master_tra.id=" & temp_shift_late_early & ".category_id and ((category_master_tra.rule_id=13 and " & temp_shift_late_early & ".Shift_early>category_master_tra.time_value) or (category_master_tra.rule_id=6 and " & temp_shift_late_early & ".Shift_early<-(category_master_tra.time_value))))  set " & Empatt & ".early_dep_minute=" & temp_shift_late_early & ".Shift_early  "
                    newCmd.ExecuteNonQuery()


                    'OT
                    Dim temp_shift_OT_late_early As String
                    temp_shift_OT_late_early = Create_RandomTableName() & "_shiftOt_Late"
                    ' Overtime for categories with an applied rule 101, 102 or 103: rule 101
                    ' counts minutes after the shift end, rule 103 adds early arrival and late
                    ' departure taken from the negative late and early values, and otherwise, rule
                    ' 102 included, it is tot_min minus shift_minute. A 540-minute 09:00–18:00
                    ' shift with in 08:40 and out 18:30 gives 30 under rule 101, 20 + 30 = 50
                    ' under rule 103, and 590 − 540 = 50 with no break subtracted.
                    newCmd.CommandText = "select distinct b.emp_id,b.enter_time,b.out_time,cdate(format(b.enter_time,'Short Date') &' '& format(a.shift_start,'Short Time')) as shift_start,iif(a.shift_status = 'D' , switch((rule_id=101 and applied=1) ,  datediff('n',cdate(format(a.shift_end,'Short Time') ),cdate(format(b.out_time,'Short Time'))) , (rule_id=103 and applied=1) , (iif(shift_late_minute<0 , -(shift_late_minute) , 0) + iif( early_dep_minute<0 ,-(early_dep_minute) , 0 )) ,true, (b.tot_min-a.shift_minute) )  , switch(datediff('d',enter_time,out_time) =1 ,  switch((rule_id=101 and applied=1) , datediff('n',cdate(format(a.shift_end,'Short Time') ),cdate(format(b.out_time,'Short Time'))) , (rule_id=103 and applied=1) , (iif(shift_late_minute<0 , -(shift_late_minute) , 0) + iif( early_dep_minute<0 ,-(early_dep_minute) , 0 )) ,true, (b.tot_min-a.shift_minute) )   ,true, switch ( (rule_id=101 and applied=1) ,  datediff('n',cdate(format(dateadd('d',1,b.out_time),'Short Date') &' '& format(a.shift_end,'Short Time') ),b.out_time) , (rule_id=103 and applied=1) ,  (iif(shift_late_minute<0 , -(shift_late_minute) , 0 )  + 0 )   ,true, (b.tot_min- a.shift_minute) ) )) as ot_minute,c.category_id  into " & temp_shift_OT_late_early & "  from(( shift_master a inner join " & Empatt & "  b on (a.id=b.shift_id  and (b.work_id=1005 or b.work_id=1001 or b.work_id=1002 or b.work_id=1003)))   inner join employees c on c.employee_id=b.emp_id)   inner join  category_master_tra d on (d.id=c.category_id and ((d.rule_id=101 and applied=1) or (d.rule_id=102 and applied=1) or (d.rule_id=103 and applied=1)))  order by b.emp_id  "
                    newCmd.ExecuteNonQuery()
                    ' Overtime is written only when positive, the employee has ot_alwd 'Yes', and
                    ' it reaches the rule 4 minimum.
                    newCmd.CommandText = "update ((" & Empatt & "    inner join     " & temp_shift_OT_late_early & "      on (" & temp_shift_OT_late_early & ".emp_id=" & Empatt & ".emp_id and " & temp_shift_OT_late_early & ".enter_time=" & Empatt & ".enter_time  and " & temp_shift_OT_late_early & ".ot_minute>0)) inner join employees  on (employees.employee_id=" & temp_shift_OT_late_early & ".emp_id and employees.ot_alwd='Yes'))  inner join  category_master_tra  on (category_master_tra.id=" & temp_shift_OT_late_early & ".category_id and category_master_tra.rule_id=4 and " & temp_shift_OT_late_early & ".ot_minute>=category_master_tra.time_value)  set  " & Empatt & ".ot_minute=" & temp_shift_OT_late_early & ".ot_minute         "
                    newCmd.ExecuteNonQuery()
                    ' Rows whose in and out are both exactly midnight with zero minutes, as the
                    ' placeholder rows are, have late, early, overtime and break cleared.
                    newCmd.CommandText = "update  " & Empatt & " set shift_late_minute=0,early_dep_minute=0,ot_minute=0,break_minute=0 where (format(enter_time,'Short Time')='00:00' and format(out_time,'Short Time')='00:00' and  tot_min=0)"
                    newCmd.ExecuteNonQuery()
                    Dim temp_Update_rule16 As String
                    temp_Update_rule16 = Create_RandomTableName() & "_Rule_16"
                    ' Rule 16 pairs the category's deduct_value with its rule 13 threshold;
                    ' categories without a positive rule 13 value drop out.
                    newCmd.CommandText = "select distinct b.employee_id as emp_id,a.deduct_value,d.time_value into " & temp_Update_rule16 & "  from ( category_master_tra a inner join employees b on (a.id=b.category_id and (a.rule_id=16 and a.applied=1))) inner join category_master_tra d on (a.id=d.id and d.rule_id=13 and d.time_value>0)"
                    newCmd.ExecuteNonQuery()

                    ' Leaving early beyond that threshold sets day_status to the deduct_value and
                    ' work_id to 1004.
                    newCmd.CommandText = "update " & Empatt & "  inner join  " & temp_Update_rule16 & "  on (" & temp_Update_rule16 & ".emp_id=" & Empatt & ".emp_id and early_dep_minute > " & temp_Update_rule16 & ".time_value)  set " & Empatt & ".day_status=" & temp_Update_rule16 & ".deduct_value, " & Empatt & ".work_id=1004   "
                    newCmd.ExecuteNonQuery()

                    Dim temp_Update_Rule15 As String
                    temp_Update_Rule15 = Create_RandomTableName() & "_Rule_15"
                    ' Rule 15 pairs the deduct_value with the rule 12 late threshold.
                    newCmd.CommandText = "select distinct b.employee_id as emp_id,a.deduct_value,d.time_value into " & temp_Update_Rule15 & "  from ( category_master_tra a inner join employees b on (a.id=b.category_id and (a.rule_id=15 and a.applied=1))) inner join category_master_tra d on (a.id=d.id and d.rule_id=12 and d.time_value>0) "
                    newCmd.ExecuteNonQuery()

                    ' Arriving late beyond it sets day_status to the deduct_value and work_id to
                    ' 1004.
                    newCmd.CommandText = "update " & Empatt & "  inner join  " & temp_Update_Rule15 & "  on (" & temp_Update_Rule15 & ".emp_id=" & Empatt & ".emp_id and shift_late_minute > " & temp_Update_Rule15 & ".time_value)  set " & Empatt & ".day_status=" & temp_Update_Rule15 & ".deduct_value, " & Empatt & ".work_id=1004   "
                    newCmd.ExecuteNonQuery()

                    'Less Working of hour

                    newCmd.CommandText = "update (" & Empatt & "   inner join employees  on (" & Empatt & ".emp_id=employees.employee_id and " & Empatt & ".work_id=1005  and  " & Empatt & ".tot_min>=0)) inner join  category_master_tra  on (category_master_tra.id=employees.category_id and category_master_tra.rule_id=9 and category_master_tra.time_value>0 ) set " & Empatt & ".day_status='Full Day'," & Empatt & ".work_id=1004  where  " & Empatt & ".tot_min<category_master_tra.time_value    "
                    newCmd.ExecuteNonQuery()
                    ' Rule 8 runs second and also requires work_id 1005, so a day already changed
                    ' by rule 9 keeps 'Full Day'; a day shorter than the rule 8 minutes gets 'Half
                    ' Day'.
                    newCmd.CommandText = "update (" & Empatt & "   inner join employees  on (" & Empatt & ".emp_id=employees.employee_id and " & Empatt & ".work_id=1005  and  " & Empatt & ".tot_min>=0)) inner join  category_master_tra  on (category_master_tra.id=employees.category_id and category_master_tra.rule_id=8 and category_master_tra.time_value>0 ) set " & Empatt & ".day_status='Half Day'," & Empatt & ".work_id=1004  where  " & Empatt & ".tot_min<category_master_tra.time_value    "
                    newCmd.ExecuteNonQuery()

                    'Rule 24
                    Dim temp_rule24 As String
                    temp_rule24 = Create_RandomTableName() & "_withDuplicate_24A"
                    ' Rule 24 candidates: late days in the range with the category's rule 24 count
                    ' and deduct_value.
                    newCmd.CommandText = "select a.*,e.time_value,e.id as id,e.deduct_value into " & temp_rule24 & " from ( " & Empatt & " a inner join employees d on a.emp_id=d.employee_id ) inner join category_master_tra e on (e.id=d.category_id and e.rule_id=24) where enter_time between cdate('" & dt_Start & "') and cdate('" & dt_End & "') and shift_late_minute>0 and e.time_value>0 order by enter_time  "
                    newCmd.ExecuteNonQuery()
                    Dim temp_rule24_1 As String
                    temp_rule24_1 = Create_RandomTableName() & "_withDuplicate_24"
                    newCmd.CommandText = "select att_month,emp_id,enter_time,work_id,time_value,id,deduct_value into " & temp_rule24_1 & " from " & temp_rule24 & " order by emp_id,att_month"
                    newCmd.ExecuteNonQuery()
                    Dim dates_24 As String
                    dates_24 = Create_RandomTableName() & "_Dates_24"
                    ' Every candidate starts with tag 'Y'; the loop below marks the selected rows
                    ' 'N'.
                    newCmd.CommandText = "SELECT a.emp_id,a.att_month, a.enter_time, a.work_id,a.time_value,a.id,a.deduct_value,'Y' as tag into " & dates_24 & "  FROM " & temp_rule24_1 & " a "
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "select * from " & dates_24 & "  order by emp_id,att_month"


                    InitializeDataAdapter(newCmd, "ACCESS")
                    InDt = New DataTable
                    AccessDataAdapter.Fill(InDt)

                    Dim Unique_Table As New DataTable
                    ' One pass per distinct count, since categories can carry different values.
                    Unique_Table = InDt.DefaultView.ToTable(True, "time_value")
                    For cnt1 = 0 To Unique_Table.Rows.Count - 1
                        Dim rule_Time_value As Integer
                        rule_Time_value = Unique_Table.Rows(cnt1)("time_value")
                        ' Rule 24 selects the day that ends N + 1 consecutive late days: row cnt2
                        ' looks N rows ahead, and if that row has the same employee and lies
                        ' exactly N days later, it is tagged 'N' and the scan moves past it. With
                        ' N = 3 and late days 1 to 5 Mar, 4 Mar is tagged. The bound keeps cnt2 +
                        ' N inside the table, and with N or fewer rows the loop does not run.
                        For cnt2 = 0 To InDt.Rows.Count - (rule_Time_value + 1)
                            Dim emp_Id_1 As Integer
                            Dim date1, date2 As Date
                            Dim dayDiff As Integer
                            emp_Id_1 = InDt.Rows(cnt2)("emp_id")
                            date1 = InDt.Rows(cnt2)("att_month")
                            date2 = InDt.Rows(cnt2 + rule_Time_value)("att_month")
                            dayDiff = DateDiff(DateInterval.Day, date1, date2)
                            ' Rows of categories with a different count are skipped in this pass.
                            If rule_Time_value <> InDt.Rows(cnt2)("time_value") Then
                                Continue For
                            End If

                            If (emp_Id_1 = InDt.Rows(cnt2 + rule_Time_value)("emp_id") And dayDiff = rule_Time_value) Then
                                InDt.Rows(cnt2 + rule_Time_value)("tag") = "N"
                                ' VB allows the For variable to change inside the body; with Next
                                ' this resumes after the tagged row, so overlapping runs are not
                                ' counted twice.
                                cnt2 = cnt2 + rule_Time_value

                            End If


                        Next


                    Next
                    ' Only the tagged rows are handed to BlukInsert_Table for dates_24, which the
                    ' next query reads in full.
                    InDt.DefaultView.RowFilter = "tag='N'"
                    BlukInsert_Table(Reportconnection, newCmd, InDt.DefaultView.ToTable, dates_24, "ACCESS", "")


                    Dim temp_rule24_2 As String
                    'rule24
                    temp_rule24_2 = Create_RandomTableName() & "_Rule_24"
                    newCmd.CommandText = "select distinct emp_id,enter_time,deduct_value  into " & temp_rule24_2 & " from " & dates_24 & "  "
                    newCmd.ExecuteNonQuery()
                    ' A selected day with deduct_value 'Absent' that is still a worked day becomes
                    ' 1004 with 'Full Day'.
                    newCmd.CommandText = "update " & Empatt & " inner join " & temp_rule24_2 & " on (" & Empatt & ".emp_id=" & temp_rule24_2 & ".emp_id and " & Empatt & ".work_id=1005 and " & Empatt & ".enter_time=" & temp_rule24_2 & ".enter_time and " & temp_rule24_2 & ".deduct_value='Absent') set day_status='Full Day',work_id=1004  "
                    newCmd.ExecuteNonQuery()


                    Dim leave_entry_table_24 As String
                    leave_entry_table_24 = Create_RandomTableName() & "_emp_leave_entry"
                    ' A selected day with deduct_value 'Leave' becomes a one-day 'Full Day' leave
                    ' entry with the leave_id of the employee's leave-group rule 1, tag_type 'ATT'
                    ' and the start date's month and year, so a later run deletes it first; id
                    ' starts at 0 and is set next.
                    newCmd.CommandText = "select 0 as id  , b.employee_id,b.leave_group,c.leave_id,cdate(format(a.enter_time,'Short Date')) as leave_from,cdate(format(a.enter_time,'Short Date') ) as leave_till,'Full Day' as leave_status,1 as taken,'A' as is_approved,'Late Arrival' as reason,'' as remarks,'01/01/1900' as start_time,'01/01/1900' as end_time,'ATT' as tag_type,month('" & dt_Start & "') as for_month,year('" & dt_Start & "') as for_year into " & leave_entry_table_24 & " from ( " & temp_rule24_2 & " a inner join employees b on (a.emp_id=b.employee_id and a.deduct_value='Leave')) inner join leavegroup_master_rules c on (c.leave_group=b.leave_group and c.rule_id=1 and c.applied=1) order by employee_id"
                    newCmd.ExecuteNonQuery()

                    newCmd.CommandText = "select * from " & leave_entry_table_24 & ""

                    InitializeDataAdapter(newCmd, "ACCESS")
                    InDt = New DataTable
                    AccessDataAdapter.Fill(InDt)
                    ' New ids continue from the current maximum id in emp_leave_entry, or from 0
                    ' when it is empty; with a maximum of 120, two rows get 121 and 122.
                    newCmd.CommandText = "select iif(isnull(max(id)),0,max(id)) from emp_leave_entry"
                    numleave = newCmd.ExecuteScalar()
                    For cnt1 = 0 To InDt.Rows.Count - 1
                        numleave = numleave + 1
                        InDt.Rows(cnt1)("id") = numleave
                    Next
                    BlukInsert_Table(Reportconnection, newCmd, InDt, leave_entry_table_24, "ACCESS", "")
                    ' select * relies on the scratch table's columns being in the same order as
                    ' the listed emp_leave_entry columns.
                    newCmd.CommandText = "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved,reason,remarks,start_time,end_time,tag_type,for_month,for_year) select * from " & leave_entry_table_24 & ""
                    newCmd.ExecuteNonQuery()

                    ' The same days in the attendance table take that leave_id as work_id, with
                    ' 'Full Day'.
                    newCmd.CommandText = "update (( " & Empatt & "     inner join " & temp_rule24_2 & "  on (" & Empatt & ".emp_id=" & temp_rule24_2 & ".emp_id and " & Empatt & ".work_id=1005 and " & Empatt & ".enter_time=" & temp_rule24_2 & ".enter_time and " & temp_rule24_2 & ".deduct_value='Leave')) inner join employees  on " & Empatt & ".emp_id=employees.employee_id ) inner join leavegroup_master_rules  on (leavegroup_master_rules.leave_group=employees.leave_group and leavegroup_master_rules.rule_id=1 and leavegroup_master_rules.applied=1)   set day_status='Full Day',work_id=leavegroup_master_rules.leave_id "
                    newCmd.ExecuteNonQuery()

                    'Rule 11
                    Dim temp_rule11 As String
                    temp_rule11 = Create_RandomTableName() & "_withDuplicate_11"
                    ' Rule 11 candidates: late days in the range with the rule 11 count, already
                    ' tagged 'Y'.
                    newCmd.CommandText = "select a.*,e.time_value,e.id as id,e.deduct_value ,'Y' as tag into " & temp_rule11 & " from (" & Empatt & " a inner join employees d on a.emp_id=d.employee_id) inner join category_master_tra e on (e.id=d.category_id and  e.rule_id=11) where   cdate(enter_time) between cdate('" & dt_Start & "') and cdate('" & dt_End & "') and shift_late_minute>0 and e.time_value>0 order by enter_time "
                    newCmd.ExecuteNonQuery()

                    newCmd.CommandText = "select * from " & temp_rule11 & "  order by emp_id,att_month"

                    InitializeDataAdapter(newCmd, "ACCESS")
                    InDt = New DataTable
                    AccessDataAdapter.Fill(InDt)

                    Unique_Table = New DataTable
                    Unique_Table = InDt.DefaultView.ToTable(True, "time_value")
                    For cnt1 = 0 To Unique_Table.Rows.Count - 1
                        Dim rule_Time_value As Integer
                        rule_Time_value = Unique_Table.Rows(cnt1)("time_value")
                        ' Rule 11 counts occurrences rather than consecutive days: the row N
                        ' places ahead is tagged whenever it belongs to the same employee, so with
                        ' N = 3 and late days 2, 9, 15 and 20 Mar, 20 Mar is tagged.
                        For cnt2 = 0 To InDt.Rows.Count - (rule_Time_value + 1)
                            Dim emp_Id_1 As Integer
                            Dim date1 As Date
                            emp_Id_1 = InDt.Rows(cnt2)("emp_id")
                            date1 = InDt.Rows(cnt2)("att_month")
                            If rule_Time_value <> InDt.Rows(cnt2)("time_value") Then
                                Continue For
                            End If
                            If emp_Id_1 = InDt.Rows(cnt2 + rule_Time_value)("emp_id") Then
                                InDt.Rows(cnt2 + rule_Time_value)("tag") = "N"
                                cnt2 = cnt2 + rule_Time_value

                            End If

                        Next


                    Next
                    InDt.DefaultView.RowFilter = "tag='N'"
                    BlukInsert_Table(Reportconnection, newCmd, InDt.DefaultView.ToTable, temp_rule11, "ACCESS", "")

                    Dim temp_rule11_1 As String
                    temp_rule11_1 = Create_RandomTableName() & "_Rule_11"
                    newCmd.CommandText = "select  distinct emp_id,enter_time,deduct_value  into " & temp_rule11_1 & "  from " & temp_rule11 & ""
                    newCmd.ExecuteNonQuery()
                    ' Rule 11 'Absent' days become 1004 with 'Full Day'.
                    newCmd.CommandText = "update " & Empatt & " inner join " & temp_rule11_1 & "  on (" & Empatt & ".emp_id=" & temp_rule11_1 & ".emp_id and " & Empatt & ".work_id=1005 and " & Empatt & ".enter_time=" & temp_rule11_1 & ".enter_time  and " & temp_rule11_1 & ".deduct_value='Absent') set day_status='Full Day',work_id=1004  "
                    newCmd.ExecuteNonQuery()
                    Dim leave_entry_table1 As String
                    leave_entry_table1 = Create_RandomTableName() & "_emp_leave_entry1"
                    ' Rule 11 'Leave' days become 'Full Day' leave entries using the leave_id of
                    ' leave-group rule 2.
                    newCmd.CommandText = "select 0 as id  , b.employee_id,b.leave_group,c.leave_id,cdate(format(a.enter_time,'Short Date')) as leave_from,cdate(format(a.enter_time,'Short Date') ) as leave_till,'Full Day' as leave_status,1 as taken,'A' as is_approved,'Late Arrival' as reason,'' as remarks,'01/01/1900' as start_time,'01/01/1900' as end_time,'ATT' as tag_type,month('" & dt_Start & "') as for_month,year('" & dt_Start & "') as for_year into " & leave_entry_table1 & " from ( " & temp_rule11_1 & " a inner join employees b on (a.emp_id=b.employee_id and a.deduct_value='Leave')) inner join leavegroup_master_rules c on (c.leave_group=b.leave_group and c.rule_id=2 and c.applied=1) order by employee_id"
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "select * from " & leave_entry_table1 & ""

                    InitializeDataAdapter(newCmd, "ACCESS")
                    InDt = New DataTable
                    AccessDataAdapter.Fill(InDt)
                    newCmd.CommandText = "select iif(isnull(max(id)),0,max(id)) from emp_leave_entry"
                    ' The maximum id is read again, so it includes the rows just added for rule
                    ' 24.
                    numleave = newCmd.ExecuteScalar()
                    For cnt1 = 0 To InDt.Rows.Count - 1
                        numleave = numleave + 1
                        InDt.Rows(cnt1)("id") = numleave
                    Next
                    BlukInsert_Table(Reportconnection, newCmd, InDt, leave_entry_table1, "ACCESS", "")
                    newCmd.CommandText = "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved,reason,remarks,start_time,end_time,tag_type,for_month,for_year) select * from " & leave_entry_table1 & ""
                    newCmd.ExecuteNonQuery()
                    ' Rule 11 'Leave' days in the attendance table take the rule 2 leave_id as
                    ' work_id.
                    newCmd.CommandText = "update (( " & Empatt & "     inner join " & temp_rule11_1 & "  on (" & Empatt & ".emp_id=" & temp_rule11_1 & ".emp_id and " & Empatt & ".work_id=1005 and " & Empatt & ".enter_time=" & temp_rule11_1 & ".enter_time and " & temp_rule11_1 & ".deduct_value='Leave')) inner join employees  on " & Empatt & ".emp_id=employees.employee_id ) inner join leavegroup_master_rules  on (leavegroup_master_rules.leave_group=employees.leave_group and leavegroup_master_rules.rule_id=2 and leavegroup_master_rules.applied=1)   set day_status='Full Day',work_id=leavegroup_master_rules.leave_id "
                    newCmd.ExecuteNonQuery()

                    'Rule 23
                    Dim temp_rule23 As String
                    temp_rule23 = Create_RandomTableName() & "_withDuplicate_23A"
                    ' Rule 23 candidates; they go through the same consecutive-day selection as
                    ' rule 24 but give 'Half Day' results and use leave-group rule 1.
                    newCmd.CommandText = "select a.*,e.time_value,e.id as id,e.deduct_value into " & temp_rule23 & " from ( " & Empatt & " a inner join employees d on a.emp_id=d.employee_id ) inner join category_master_tra e on (e.id=d.category_id and e.rule_id=23) where enter_time between cdate('" & dt_Start & "') and cdate('" & dt_End & "') and shift_late_minute>0 and e.time_value>0 order by enter_time  "
                    newCmd.ExecuteNonQuery()
                    Dim temp_rule23_1 As String
                    temp_rule23_1 = Create_RandomTableName() & "_withDuplicate_23"
                    newCmd.CommandText = "select att_month,emp_id,enter_time,work_id,time_value,id,deduct_value into " & temp_rule23_1 & " from " & temp_rule23 & " order by emp_id,att_month"
                    newCmd.ExecuteNonQuery()
                    Dim dates_23 As String
                    dates_23 = Create_RandomTableName() & "_Dates_24"
                    newCmd.CommandText = "SELECT a.emp_id,a.att_month, a.enter_time, a.work_id,a.time_value,a.id,a.deduct_value,'Y' as tag into " & dates_23 & "  FROM " & temp_rule23_1 & " a "
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "select * from " & dates_23 & "  order by emp_id,att_month"
                    InitializeDataAdapter(newCmd, "ACCESS")
                    InDt = New DataTable
                    AccessDataAdapter.Fill(InDt)
                    'rule23
                    Unique_Table = New DataTable
                    Unique_Table = InDt.DefaultView.ToTable(True, "time_value")
                    For cnt1 = 0 To Unique_Table.Rows.Count - 1
                        Dim rule_Time_value As Integer
                        rule_Time_value = Unique_Table.Rows(cnt1)("time_value")
                        ' Same consecutive-day selection as rule 24, here with the rule 23 count.
                        For cnt2 = 0 To InDt.Rows.Count - (rule_Time_value + 1)
                            Dim emp_Id_1 As Integer
                            Dim date1, date2 As Date
                            Dim dayDiff As Integer
                            emp_Id_1 = InDt.Rows(cnt2)("emp_id")
                            date1 = InDt.Rows(cnt2)("att_month")
                            date2 = InDt.Rows(cnt2 + rule_Time_value)("att_month")
                            dayDiff = DateDiff(DateInterval.Day, date1, date2)
                            If rule_Time_value <> InDt.Rows(cnt2)("time_value") Then
                                Continue For
                            End If
                            If (emp_Id_1 = InDt.Rows(cnt2 + rule_Time_value)("emp_id") And dayDiff = rule_Time_value) Then
                                InDt.Rows(cnt2 + rule_Time_value)("tag") = "N"
                                cnt2 = cnt2 + rule_Time_value

                            End If


                        Next


                    Next
                    InDt.DefaultView.RowFilter = "tag='N'"
                    BlukInsert_Table(Reportconnection, newCmd, InDt.DefaultView.ToTable, dates_23, "ACCESS", "")

                    'rule23
                    Dim temp_rule23_2 As String
                    temp_rule23_2 = Create_RandomTableName() & "_Rule_23"
                    newCmd.CommandText = "select distinct emp_id,enter_time,deduct_value  into " & temp_rule23_2 & " from " & dates_23 & "  "
                    newCmd.ExecuteNonQuery()
                    ' Rule 23 'Absent' days become 1004 with 'Half Day'.
                    newCmd.CommandText = "update " & Empatt & " inner join " & temp_rule23_2 & " on (" & Empatt & ".emp_id=" & temp_rule23_2 & ".emp_id and " & Empatt & ".work_id=1005 and " & Empatt & ".enter_time=" & temp_rule23_2 & ".enter_time and " & temp_rule23_2 & ".deduct_value='Absent') set day_status='Half Day',work_id=1004  "
                    newCmd.ExecuteNonQuery()
                    Dim leave_entry_table23 As String
                    leave_entry_table23 = Create_RandomTableName() & "_emp_leave_entry"
                    ' Rule 23 'Leave' days become 'Half Day' leave entries using leave-group rule
                    ' 1.
                    newCmd.CommandText = "select 0 as id  , b.employee_id,b.leave_group,c.leave_id,cdate(format(a.enter_time,'Short Date')) as leave_from,cdate(format(a.enter_time,'Short Date') ) as leave_till,'Half Day' as leave_status,1 as taken,'A' as is_approved,'Late Arrival' as reason,'' as remarks,'01/01/1900' as start_time,'01/01/1900' as end_time,'ATT' as tag_type,month('" & dt_Start & "') as for_month,year('" & dt_Start & "') as for_year into " & leave_entry_table23 & " from ( " & temp_rule23_2 & " a inner join employees b on (a.emp_id=b.employee_id and a.deduct_value='Leave')) inner join leavegroup_master_rules c on (c.leave_group=b.leave_group and c.rule_id=1 and c.applied=1) order by employee_id"
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "select * from " & leave_entry_table23 & ""

                    InitializeDataAdapter(newCmd, "ACCESS")
                    InDt = New DataTable
                    AccessDataAdapter.Fill(InDt)
                    newCmd.CommandText = "select iif(isnull(max(id)),0,max(id)) from emp_leave_entry"
                    numleave = newCmd.ExecuteScalar()
                    For cnt1 = 0 To InDt.Rows.Count - 1
                        numleave = numleave + 1
                        InDt.Rows(cnt1)("id") = numleave
                    Next
                    BlukInsert_Table(Reportconnection, newCmd, InDt, leave_entry_table23, "ACCESS", "")
                    newCmd.CommandText = "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved,reason,remarks,start_time,end_time,tag_type,for_month,for_year) select * from " & leave_entry_table23 & ""
                    newCmd.ExecuteNonQuery()
                    ' Rule 23 'Leave' days in the attendance table take that leave_id with 'Half
                    ' Day'.
                    newCmd.CommandText = "update (( " & Empatt & "     inner join " & temp_rule23_2 & "  on (" & Empatt & ".emp_id=" & temp_rule23_2 & ".emp_id and " & Empatt & ".work_id=1005 and " & Empatt & ".enter_time=" & temp_rule23_2 & ".enter_time and " & temp_rule23_2 & ".deduct_value='Leave')) inner join employees  on " & Empatt & ".emp_id=employees.employee_id ) inner join leavegroup_master_rules  on (leavegroup_master_rules.leave_group=employees.leave_group and leavegroup_master_rules.rule_id=1 and leavegroup_master_rules.applied=1)   set day_status='Half Day',work_id=leavegroup_master_rules.leave_id "
                    newCmd.ExecuteNonQuery()

                    ' Rule 10
                    Dim temp_rule10 As String
                    temp_rule10 = Create_RandomTableName() & "_withDuplicate_10"
                    ' Rule 10 candidates; they go through the same occurrence count as rule 11 but
                    ' give 'Half Day' results and use leave-group rule 2.
                    newCmd.CommandText = "select a.*,e.time_value,e.id as id,e.deduct_value ,'Y' as tag into " & temp_rule10 & " from (" & Empatt & " a inner join employees d on a.emp_id=d.employee_id) inner join category_master_tra e on (e.id=d.category_id and  e.rule_id=10) where   cdate(enter_time) between cdate('" & dt_Start & "') and cdate('" & dt_End & "') and shift_late_minute>0 and e.time_value>0 order by enter_time "
                    newCmd.ExecuteNonQuery()

                    newCmd.CommandText = "select * from " & temp_rule10 & "  order by emp_id,att_month"

                    InitializeDataAdapter(newCmd, "ACCESS")
                    InDt = New DataTable
                    AccessDataAdapter.Fill(InDt)

                    Unique_Table = New DataTable
                    Unique_Table = InDt.DefaultView.ToTable(True, "time_value")
                    For cnt1 = 0 To Unique_Table.Rows.Count - 1
                        Dim rule_Time_value As Integer
                        rule_Time_value = Unique_Table.Rows(cnt1)("time_value")
                        ' Same occurrence count as rule 11, here with the rule 10 count.
                        For cnt2 = 0 To InDt.Rows.Count - (rule_Time_value + 1)
                            Dim emp_Id_1 As Integer
                            Dim date1 As Date
                            emp_Id_1 = InDt.Rows(cnt2)("emp_id")
                            date1 = InDt.Rows(cnt2)("att_month")
                            If rule_Time_value <> InDt.Rows(cnt2)("time_value") Then
                                Continue For
                            End If
                            If emp_Id_1 = InDt.Rows(cnt2 + rule_Time_value)("emp_id") Then
                                InDt.Rows(cnt2 + rule_Time_value)("tag") = "N"
                                cnt2 = cnt2 + rule_Time_value

                            End If

                        Next


                    Next
                    InDt.DefaultView.RowFilter = "tag='N'"
                    BlukInsert_Table(Reportconnection, newCmd, InDt.DefaultView.ToTable, temp_rule10, "ACCESS", "")

                    Dim temp_rule10_1 As String
                    temp_rule10_1 = Create_RandomTableName() & "_Rule_10"
                    newCmd.CommandText = "select  distinct emp_id,enter_time,deduct_value  into " & temp_rule10_1 & "  from " & temp_rule10 & ""
                    newCmd.ExecuteNonQuery()
                    ' Rule 10 'Absent' days become 1004 with 'Half Day'.
                    newCmd.CommandText = "update " & Empatt & " inner join " & temp_rule10_1 & "  on (" & Empatt & ".emp_id=" & temp_rule10_1 & ".emp_id and " & Empatt & ".work_id=1005 and " & Empatt & ".enter_time=" & temp_rule10_1 & ".enter_time  and " & temp_rule10_1 & ".deduct_value='Absent') set day_status='Half Day',work_id=1004  "
                    newCmd.ExecuteNonQuery()
                    Dim leave_entry_table10 As String
                    leave_entry_table10 = Create_RandomTableName() & "_emp_leave_entry"
                    ' Rule 10 'Leave' days become 'Half Day' leave entries using leave-group rule
                    ' 2.
                    newCmd.CommandText = "select 0 as id  , b.employee_id,b.leave_group,c.leave_id,cdate(format(a.enter_time,'Short Date')) as leave_from,cdate(format(a.enter_time,'Short Date') ) as leave_till,'Half Day' as leave_status,1 as taken,'A' as is_approved,'Late Arrival' as reason,'' as remarks,'01/01/1900' as start_time,'01/01/1900' as end_time,'ATT' as tag_type,month('" & dt_Start & "') as for_month,year('" & dt_Start & "') as for_year into " & leave_entry_table10 & " from ( " & temp_rule10_1 & " a inner join employees b on (a.emp_id=b.employee_id and a.deduct_value='Leave')) inner join leavegroup_master_rules c on (c.leave_group=b.leave_group and c.rule_id=2 and c.applied=1) order by employee_id"
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "select * from " & leave_entry_table10 & ""

                    InitializeDataAdapter(newCmd, "ACCESS")
                    InDt = New DataTable
                    AccessDataAdapter.Fill(InDt)
                    newCmd.CommandText = "select iif(isnull(max(id)),0,max(id)) from emp_leave_entry"
                    numleave = newCmd.ExecuteScalar()
                    For cnt1 = 0 To InDt.Rows.Count - 1
                        numleave = numleave + 1
                        InDt.Rows(cnt1)("id") = numleave
                    Next
                    BlukInsert_Table(Reportconnection, newCmd, InDt, leave_entry_table10, "ACCESS", "")
                    newCmd.CommandText = "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved,reason,remarks,start_time,end_time,tag_type,for_month,for_year) select * from " & leave_entry_table10 & ""
                    newCmd.ExecuteNonQuery()
                    ' Rule 10 'Leave' days in the attendance table take that leave_id with 'Half
                    ' Day'.
                    newCmd.CommandText = "update (( " & Empatt & "     inner join " & temp_rule10_1 & "  on (" & Empatt & ".emp_id=" & temp_rule10_1 & ".emp_id and " & Empatt & ".work_id=1005 and " & Empatt & ".enter_time=" & temp_rule10_1 & ".enter_time and " & temp_rule10_1 & ".deduct_value='Leave')) inner join employees  on " & Empatt & ".emp_id=employees.employee_id ) inner join leavegroup_master_rules  on (leavegroup_master_rules.leave_group=employees.leave_group and leavegroup_master_rules.rule_id=2 and leavegroup_master_rules.applied=1)   set day_status='Half Day',work_id=leavegroup_master_rules.leave_id "
                    newCmd.ExecuteNonQuery()
                    Dim Template_wo As String

                    Template_wo = Create_RandomTableName & "_Daily_att_weeklyoff"
                    ' Week numbers come from Format 'ww' of the day before enter_time; with
                    ' Format's default Sunday start this groups Monday to Sunday, a Sunday joining
                    ' the week of the Monday before it.
                    newCmd.CommandText = "select a.*,Format( (dateadd('d',-1,a.enter_time)) ,'ww') as week_no into " & Template_wo & " from " & Empatt & " a order by enter_time "
                    newCmd.ExecuteNonQuery()

                    'Rule 22 
                    ' Template creation for Inbetween weeklyoff status checking
                    Dim Temp_rule_22 As String
                    Temp_rule_22 = Create_RandomTableName() & "_Rule_22"
                    ' Rule 22 counts, per employee and week, the worked days (1005) and all days.
                    newCmd.CommandText = "select distinct a.att_month,a.emp_id,a.week_no,(select count(*) from " & Template_wo & " where (emp_id=a.emp_id and week_no=a.week_no and work_id=1005))as present_days  ,(select count(*) from " & Template_wo & " where (emp_id=a.emp_id and week_no=a.week_no)) as  week_days  into " & Temp_rule_22 & " from " & Template_wo & " a order by emp_id"
                    newCmd.ExecuteNonQuery()

                    'For Update Half Day=1004 for week_ln
                    newCmd.CommandText = "update ((" & Template_wo & "   inner join  " & Temp_rule_22 & "  on  (" & Temp_rule_22 & ".emp_id=" & Template_wo & ".emp_id and  " & Temp_rule_22 & ".week_no=" & Template_wo & ".week_no) )   inner join employees  on " & Temp_rule_22 & ".emp_id=employees.employee_id ) inner join category_master_tra  on (employees.category_id=category_master_tra.id and category_master_tra.rule_id=22 )        set work_id=1004      where ( " & Temp_rule_22 & ".present_days <category_master_tra.time_value and  " & Temp_rule_22 & ".week_days > category_master_tra.time_value  and   work_id in (1001,1002))"
                    newCmd.ExecuteNonQuery()

                    'Rule 14
                    Dim Temp_rule_14 As String
                    Temp_rule_14 = Create_RandomTableName() & "_Rule_14"
                    ' Rule 14 makes the same counts, with holidays (1003) counted as present
                    ' alongside worked days.
                    newCmd.CommandText = "select distinct a.att_month,a.emp_id,a.week_no,(select count(*) from " & Template_wo & " where (emp_id=a.emp_id and week_no=a.week_no and (work_id=1005 or work_id=1003)))as present_days  ,(select count(*) from " & Template_wo & " where (emp_id=a.emp_id and week_no=a.week_no)) as  week_days  into " & Temp_rule_14 & " from " & Template_wo & " a order by emp_id"
                    newCmd.ExecuteNonQuery()
                    'For Update Half Day=1004 for week_ln
                    newCmd.CommandText = "update ((" & Template_wo & "   inner join  " & Temp_rule_14 & "  on  (" & Temp_rule_14 & ".emp_id=" & Template_wo & ".emp_id and  " & Temp_rule_14 & ".week_no=" & Template_wo & ".week_no) )   inner join employees  on " & Temp_rule_14 & ".emp_id=employees.employee_id ) inner join category_master_tra  on (employees.category_id=category_master_tra.id and category_master_tra.rule_id=14 )        set work_id=1004      where ( " & Temp_rule_14 & ".present_days <category_master_tra.time_value and  " & Temp_rule_14 & ".week_days > category_master_tra.time_value  and   work_id in (1003))"
                    newCmd.ExecuteNonQuery()
                    ' The adjusted work_id is copied back to the attendance table by employee and
                    ' exact enter_time.
                    newCmd.CommandText = "update " & Empatt & "  inner join " & Template_wo & "  on " & Template_wo & ".emp_id=" & Empatt & ".emp_id set " & Empatt & ".work_id=" & Template_wo & ".work_id   where " & Template_wo & ".enter_time = " & Empatt & ".enter_time"
                    newCmd.ExecuteNonQuery()
                    'Graced Shift In and Out time Updation
                    newCmd.CommandText = "update " & Empatt & "      inner join shift_master  on " & Empatt & ".shift_id=shift_master.id   set " & Empatt & ".enter_time=iif(format(" & Empatt & ".enter_time,'Short Time')='00:00' ,  cdate(format(" & Empatt & ".enter_time,'Short Date') &' '& format(shift_master.shift_start,'Short Time') ) , " & Empatt & ".enter_time ),out_time=iif( ((format(" & Empatt & ".out_time,'Short Time')='00:00') or " & Empatt & ".enter_time=" & Empatt & ".out_time) , cdate(format(" & Empatt & ".out_time,'Short Date') &' '& format(shift_master.shift_end,'Short Time') ) , " & Empatt & ".out_time )   where " & Empatt & ".work_id=1006 and format(" & Empatt & ".enter_time,'Short Time')=format(" & Empatt & ".out_time,'Short Time')"
                    newCmd.ExecuteNonQuery()

                    'Rule no 19 No Punch Record based Table Creation
                    Dim tempNoPunch As String
                    tempNoPunch = Create_RandomTableName() & "_NoPunchNeed"
                    ' Employees whose category has rule 19 applied.
                    newCmd.CommandText = "select distinct employee_id as emp_id into " & tempNoPunch & " from ( employees a inner join category_master_tra b on (a.category_id=b.id and rule_id=19 and applied=1)) where a.employee_id=" & intEmpId.ToString & "  "
                    newCmd.ExecuteNonQuery()

                    'Without punch record
                    newCmd.CommandText = "update (" & Empatt & "  inner join shift_master  on (" & Empatt & ".shift_id=shift_master.id  and  " & Empatt & ".work_id=1004) ) inner join " & tempNoPunch & "  on  " & Empatt & ".emp_id =" & tempNoPunch & ".emp_id   set work_id=1005,enter_time=cdate(format(" & Empatt & ".enter_time,'Short Date') &' '& format(shift_master.shift_start,'Short Time') ),out_time=cdate(format(" & Empatt & ".out_time,'Short Date') &' '& format(shift_master.shift_end,'Short Time') ),tot_min=shift_master.shift_minute   "
                    newCmd.ExecuteNonQuery()

                    ' Removes days outside the caller's range, such as the extra calendar day or a
                    ' night shift dated before the start.
                    newCmd.CommandText = "delete from  " & Empatt & " where cdate(att_month)<cdate('" & dt_Start & "') or cdate(att_month)>cdate('" & dt_End & "') "
                    newCmd.ExecuteNonQuery()

                    ' Half Day Time testing
                    Dim temp_shift_half_day As String
                    ' Single Shift
                    temp_shift_half_day = Create_RandomTableName() & "_shift_halfday"
                    ' Half-day settings per shift: halfday_end defaults to shift_start plus half
                    ' of shift_minute, so a 09:00 start with 540 minutes gives 13:30; the minimum
                    ' work and the two graces default to 0.
                    newCmd.CommandText = "select a.id,iif(isnull(a.halfday_end),dateadd('n',a.shift_minute/2,a.shift_start),a.halfday_end) as halfday_end,iif(isnull(a.halfday_minwork),0,a.halfday_minwork) as halfday_minwork,iif(isnull(a.grace_before),0,a.grace_before) as grace_before,iif(isnull(a.grace_after),0,a.grace_after) as grace_after into " & temp_shift_half_day & " from shift_master a"
                    newCmd.ExecuteNonQuery()

                    Dim tempEmpAtt_A As String
                    tempEmpAtt_A = Create_RandomTableName() & "_daily_att_A"

                    ' Places halfday_end on a real date, the out date when day(halfday_end) is 2
                    ' and the in date otherwise; halfday_min and halfday_max are that moment minus
                    ' grace_before and plus grace_after, so 13:30 with 15 and 15 gives 13:15 and
                    ' 13:45.
                    newCmd.CommandText = "select a.*,iif(day(b.halfday_end)=2, cdate((format(a.out_time,'Short Date') &' '& format(b.halfday_end,'Short Time')) ) , cdate((format(a.enter_time,'Short Date') &' '& format(b.halfday_end,'Short Time')) ) ) as  halfday_end,iif(day(b.halfday_end)=2 , cdate((format(a.out_time,'Short Date') &' '& format(dateadd('n',-b.grace_before,b.halfday_end),'Short Time'))) , cdate((format(a.enter_time,'Short Date') &' '& format(dateadd('n',-b.grace_before,b.halfday_end),'Short Time')) ) ) as  halfday_min,iif(  day(b.halfday_end)=2 , cdate((format(a.out_time,'Short Date') &' '& format(dateadd('n',b.grace_after,b.halfday_end),'Short Time')) ) , cdate((format(a.enter_time,'Short Date') &' '& format(dateadd('n',b.grace_after,b.halfday_end),'Short Time')) ) ) as  halfday_max,b.halfday_minwork,b.grace_before,b.grace_after  into " & tempEmpAtt_A & " from " & Empatt & " a inner join " & temp_shift_half_day & " b on clng(a.shift_id)=clng(b.id) order by a.att_month"
                    newCmd.ExecuteNonQuery()


                    'full day in and out time validation
                    'Half Day Time testing
                    Dim tempEmpAtt As String
                    tempEmpAtt = Create_RandomTableName() & "_daily_att_final"
                    ' Switch picks the first true case for each half. For a worked day with at
                    ' least halfday_minwork minutes, I_Half is 1005 when entering before
                    ' halfday_min and 1004 after halfday_max, and II_Half is 1005 when leaving at
                    ' or after halfday_max and 1004 at or before it. In 09:00 and out 13:20 (260
                    ' minutes) with 13:15, 13:45 and a minimum of 240 give I_Half 1005 and II_Half
                    ' 1004. Unmatched cases fall back to work_id.
                    newCmd.CommandText = "select * ,switch((work_id=1005 and tot_min>=halfday_minwork and enter_time<halfday_min) , 1005 ,( work_id=1005 and tot_min>=halfday_minwork and enter_time>halfday_max), 1004 ,( work_id=1004 and tot_min>=halfday_minwork and enter_time<halfday_min and (day_status='Half Day' or day_status='Qtr Day')), 1005 ,( work_id=1004 and tot_min>=halfday_minwork and enter_time>halfday_max and (day_status='Half Day' or day_status='Qtr Day')), 1004 ,( work_id=1004 and day_status='Full Day') , 1004 ,( (work_id=1001 or work_id=1002 or work_id=1003 or work_id=1006 or work_id=1007) and tot_min>0 and tot_min>=halfday_minwork and enter_time<halfday_min), 1005 ,( (work_id=1001 or work_id=1002 or work_id=1003 or work_id=1006 or work_id=1007) and tot_min>=0), work_id ,( (work_id<>1001 and work_id<>1002 and work_id<>1003 and work_id<>1006 and work_id<>1007) and tot_min>0 and tot_min>=halfday_minwork and enter_time<halfday_min ), 1005 ,( (work_id<>1001 and work_id<>1002 and work_id<>1003 and work_id<>1006 and work_id<>1007) and tot_min>=0 ), work_id ,true, work_id ) as I_Half ,switch( (work_id=1005 and tot_min>=halfday_minwork and out_time>=halfday_max), 1005 , (work_id=1005 and tot_min>=halfday_minwork and out_time<=halfday_max ), 1004 ,( work_id=1004 and tot_min>=halfday_minwork and out_time>=halfday_max and (day_status='Half Day' or day_status='Qtr Day') ), 1005 ,( work_id=1004 and tot_min>=halfday_minwork and out_time<=halfday_max and (day_status='Half Day' or day_status='Qtr Day')) , 1004 ,( work_id=1004 and day_status='Full Day' ), 1004 ,( (work_id=1001 or work_id=1002 or work_id=1003 or work_id=1006 or work_id=1007) and tot_min>0 and tot_min>=halfday_minwork and out_time>=halfday_max) , 1005 ,( (work_id=1001 or work_id=1002 or work_id=1003 or work_id=1006 or work_id=1007) and tot_min>=0 and out_time<=halfday_max), work_id ,( (work_id<>1001 and work_id<>1002 and work_id<>1003 and work_id<>1006 and work_id<>1007) and tot_min>0 and tot_min>=halfday_minwork and out_time>=halfday_max ), 1005 ,( (work_id<>1001 and work_id<>1002 and work_id<>1003 and work_id<>1006 and work_id<>1007) and tot_min>=0 and out_time<=halfday_max ), work_id,true, work_id ) as II_Half into " & tempEmpAtt & " from " & tempEmpAtt_A & " order by att_month,emp_id "
                    newCmd.ExecuteNonQuery()

                    'Day based less working hour
                    newCmd.CommandText = "update (" & tempEmpAtt & "     inner join employees  on " & tempEmpAtt & ".emp_id=employees.employee_id ) inner join category_master_tra  on (employees.category_id=category_master_tra.id and category_master_tra.rule_id=27 and applied=1)   set " & tempEmpAtt & ".tot_min=0," & tempEmpAtt & ".ot_minute=" & tempEmpAtt & ".tot_min   where work_id in (1001,1002,1003)"
                    newCmd.ExecuteNonQuery()

                    ' 1007 days get 'Full Day'.
                    newCmd.CommandText = "update " & tempEmpAtt & " set day_status='Full Day' where work_id=1007"
                    newCmd.ExecuteNonQuery()

                    ' Bulk Insert to Table
                    newCmd.CommandText = "delete from finalday_attendance where att_month between cdate( '" & dt_Start & "') and cdate( '" & dt_End & "') and emp_id =" & intEmpId.ToString & " "
                    newCmd.ExecuteNonQuery()
                    ' The column list maps scratch names onto finalday_attendance, for instance
                    ' enter_time to In_Time and shift_groupid to shiftgroup_id.
                    newCmd.CommandText = "insert into finalday_attendance (Att_month,Emp_id,Card_Number,In_Time,Out_Time,Tot_Min,Dev_Id,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,work_status,continu_work,shiftgroup_id,shift_id,break_minute,ot_minute,shift_late_minute,early_dep_minute,apply_short_leave,remarks,work_id,day_status,I_Half,II_Half) select Att_month,Emp_id,Card_Number,enter_time as In_Time,out_time,tot_min,Dev_Id,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,work_status,continu_work,shift_groupid as shiftgroup_id,shift_id,break_minute,ot_minute,shift_late_minute,early_dep_minute,apply_short_leave,remarks,work_id,day_status,I_Half,II_Half from " & tempEmpAtt & ""
                    newCmd.ExecuteNonQuery()

                    'Auto Compoff Days Adding for Working days of Weekly/Holiday/Second Weekly off Days
                    Dim TempWorkResult As String
                    TempWorkResult = Create_RandomTableName() & "_TempWorkResult"
                    ' Comp-off candidates are final days whose in time as 'hh:mm' text is later
                    ' than '00:00', which leaves out the midnight placeholder rows.
                    newCmd.CommandText = "select a.Att_month,a.emp_id,a.in_time,a.out_time,a.tot_min,a.ot_minute,a.work_id,a.day_status into " & TempWorkResult & " from FinalDay_Attendance a where a.Emp_id=" & intEmpId.ToString & " and a.Att_month between cdate( '" & dt_Start & "') and cdate( '" & dt_End & "') and  format(In_Time,'hh:mm')>'00:00' "
                    newCmd.ExecuteNonQuery()

                    Dim TempAppDate, TempEmpCompRule As String

                    TempAppDate = Create_RandomTableName() & "_TempAppDate"
                    ' Latest applicable_date per leave group, so only the newest comp-off rule set
                    ' applies.
                    newCmd.CommandText = "select leavegroup_id,max(applicable_date) as AppDate into " & TempAppDate & " from compoff_rules_tra group by leavegroup_id"
                    newCmd.ExecuteNonQuery()

                    TempEmpCompRule = Create_RandomTableName() & "_TempEmpCompRule"
                    ' The employee's comp-off rules from that newest set, joined through the leave
                    ' group.
                    newCmd.CommandText = "select c.employee_id,a.rule_id,a.rule_Name,a.rule_value,a.leavegroup_id,a.applied,a.applicable_date into " & TempEmpCompRule & " from ((compoff_rules_tra a inner join " & TempAppDate & " b on (a.leavegroup_id=b.leavegroup_id and a.applicable_date=b.AppDate)) inner join employees c on (a.leavegroup_id=c.leave_group)) where c.employee_id=" & intEmpId.ToString & " "
                    newCmd.ExecuteNonQuery()


                    Dim TempCOffDays As String
                    TempCOffDays = Create_RandomTableName() & "_TempCOffDays"
                    ' Empty copy of the candidate layout with a Reason column added.
                    newCmd.CommandText = "select *,'' as Reason into " & TempCOffDays & " from " & TempWorkResult & " where 1=2"
                    newCmd.ExecuteNonQuery()

                    ' Withoff Rule
                    newCmd.CommandText = "insert into " & TempCOffDays & " (Att_month,emp_id,in_time,out_time,tot_min,ot_minute,work_id,day_status,Reason) select a.Att_month,a.emp_id,a.in_time,a.out_time,a.tot_min,a.ot_minute,a.work_id,a.day_status,switch(b.rule_id>0,'WO',true,'X') as Reason from " & TempWorkResult & " a left join " & TempEmpCompRule & " b on (a.Emp_id=b.employee_id and b.rule_id=1 and iif(isnull(b.applied),false,b.applied)=true and a.work_id in (1001,1002) and a.Tot_Min>=b.rule_Value)"
                    newCmd.ExecuteNonQuery()

                    ' HO Rule
                    newCmd.CommandText = "insert into " & TempCOffDays & " (Att_month,emp_id,in_time,out_time,tot_min,ot_minute,work_id,day_status,Reason) select a.Att_month,a.emp_id,a.in_time,a.out_time,a.tot_min,a.ot_minute,a.work_id,a.day_status,switch(b.rule_id>0,'H',true,'X') as Reason from " & TempWorkResult & " a left join " & TempEmpCompRule & " b on (a.Emp_id=b.employee_id and b.rule_id=2 and iif(isnull(b.applied),false,b.applied)=true and a.work_id=1003 and a.Tot_Min>=b.rule_Value)"
                    newCmd.ExecuteNonQuery()

                    ' Ot Rule
                    newCmd.CommandText = "insert into " & TempCOffDays & " (Att_month,emp_id,in_time,out_time,tot_min,ot_minute,work_id,day_status,Reason) select a.Att_month,a.emp_id,a.in_time,a.out_time,a.tot_min,a.ot_minute,a.work_id,a.day_status,switch(b.rule_id>0,'OT',true,'X') as Reason from " & TempWorkResult & " a left join " & TempEmpCompRule & " b on (a.Emp_id=b.employee_id and b.rule_id=3 and iif(isnull(b.applied),false,b.applied)=true and a.ot_minute>=b.rule_Value)"
                    newCmd.ExecuteNonQuery()

                    ' Deleting Days other than rule failed days
                    newCmd.CommandText = "delete from " & TempCOffDays & " where Reason='X'"
                    newCmd.ExecuteNonQuery()

                    ' Earlier Generated Not used days Deleted and latest day build
                    newCmd.CommandText = "delete a.* from emp_compoffdays a where a.Emp_id=" & intEmpId.ToString & " and a.Att_month between cdate( '" & dt_Start & "') and cdate( '" & dt_End & "') and a.agnst_tag='ATT' and iif(isnull(a.Is_used),false,a.Is_used)=false"
                    newCmd.ExecuteNonQuery()

                    ' Delete Day which already insert in to emp_compoffdays table
                    newCmd.CommandText = "delete a.* from " & TempCOffDays & " a inner join emp_compoffdays b on (a.Att_month=b.Att_month and a.Emp_id=b.Emp_id and b.agnst_tag='ATT' and iif(isnull(b.Is_used),false,b.Is_used)=true)"
                    newCmd.ExecuteNonQuery()

                    ' The remaining candidates become new unused 'ATT' comp-off days.
                    newCmd.CommandText = "insert into emp_compoffdays (Att_month,emp_id,in_time,out_time,tot_min,ot_minute,work_id,day_status,agnst_tag,Is_used) select Att_month,emp_id,in_time,out_time,tot_min,ot_minute,work_id,day_status,'ATT' as agnst_tag,false as Is_used from " & TempCOffDays & " "
                    newCmd.ExecuteNonQuery()

                    ' Each scratch table created above is dropped here, inside the transaction and
                    ' before the commit; any new scratch table needs its own drop here as well.
                    newCmd.CommandText = "drop table " & tempPunchTable & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & tempEmpShedule & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table " & tempdaysTable & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & DefaulTShiftTable & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & emppunchtable & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & tempAutoShift & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & tempAutoShift_night & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & tempAutoShift_Day & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & tempDay_Shift & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & tempPunchTable_N1 & " "
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & tempPunchTable_N2 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & tempNightShift_rowno & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Temp_Punch_D & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Temp_Day_shiftC & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & tempPunchData & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & tempPunch & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & tempRownotable & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & tempLeaveDatesTable & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table " & tempLeaveDetails & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & TempLeaveDay_Remove & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & TempLeaveDay_Remove_A & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & tempdays & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table " & tempWeeklyOff & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & tempW0_Days & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & tempSWoff0_Days_Temp & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Temp_W2Days & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table " & Temp_DAtes & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & tempW0_Days_Temp1 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & tempWOff_day1 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table " & Temp_WO2Schedule & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & tempholiday & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Empatt & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & empatt_Night & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Absent_table & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Temp_Absent_1 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Temp_Absent_2 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Temp_Absent_3 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table   " & Temp_Absent_1_H & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Temp_Absent_3_H & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & temp_Broknum & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Temp_Break_Rule7 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Temp_Break & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Temp_breakshift & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Temp_outtime & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Temp_outtime_Final & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Temp_intime & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Temp_intime_Final & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Temp_common & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Temp_Rule_7 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Temp_Rule_20 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & temp_shift_late_early & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & temp_shift_OT_late_early & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & temp_Update_rule16 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & temp_Update_Rule15 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & temp_rule24 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & temp_rule24_1 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & dates_24 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & temp_rule24_2 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & leave_entry_table_24 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & temp_rule11 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & temp_rule23 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & temp_rule23_1 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & dates_23 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & temp_rule23_2 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table " & temp_rule10 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & temp_rule10_1 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Template_wo & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Temp_rule_14 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Temp_rule_22 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table " & Temp_breakshift_A & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & leave_entry_table10 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & leave_entry_table23 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & tempPunchRecord & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & Temp_Absent_2_H & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & tempNoPunch & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & temp_shift_half_day & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table  " & tempEmpAtt & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table " & temp_rule11_1 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table " & tempEmpAtt_A & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table " & leave_entry_table1 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table " & tempDay_Shift_A1 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table " & tempDay_Shift_A2 & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table " & tempDay_Shift_A & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table " & Temp_night_A & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table " & Temp_night_B & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table " & TempWorkResult & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table " & TempAppDate & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table " & TempEmpCompRule & ""
                    newCmd.ExecuteNonQuery()
                    newCmd.CommandText = "drop table " & TempCOffDays & ""
                    newCmd.ExecuteNonQuery()
                    ' The commit comes only after the last drop, and True is returned only after
                    ' it.
                    trans.Commit()
                    Return True

                Catch ex As Exception
                    ' trans is Nothing only when Open or BeginTransaction threw; otherwise the
                    ' rollback undoes this run's deletes and inserts on emp_leave_entry,
                    ' finalday_attendance and emp_compoffdays together.
                    If trans IsNot Nothing Then
                        trans.Rollback()
                    End If
                    ' After the message the function reaches its end without a Return, so the
                    ' caller receives False.
                    MsgBox(ex.Message)
                End Try
            End Using
        Catch ExMain As Exception
            ' The outer Catch reports errors outside the inner block, such as creating the
            ' connection or an exception thrown by Rollback.
            MsgBox(ExMain.Message)
        End Try

    End Function

End Module
