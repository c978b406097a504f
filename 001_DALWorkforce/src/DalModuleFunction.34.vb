' Builds an attendance punch report for a set of employees and a date range, and returns it as the
' "Present_Absent" table of a DataSet. MySP_PunchDetail reads raw device punches into memory,
' drops punches that fall too close to a kept one, and writes the rest into a temporary Access
' table. A chain of SQL statements on one connection and transaction then gives each punch a shift
' and a working day, pads odd punch counts, and numbers and pairs the punches into in/out spans.
' It then builds the report table. Each stage reads tables made by an earlier stage under names
' from Create_RandomTableName, so the statements must run in this order. The employee set is the
' table whose name is passed in strEmpId, and Drop_Table receives that name when the run ends.
Imports System.Data.OleDb
Partial Module DalModuleFunction
     'Atten rep

    Public Function MySP_PunchDetail(ByVal connectionString As String, ByVal strEmpId As String, ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal intRepType As Integer = 0, Optional ByVal strDevice_Code As String = "", Optional ByVal strPunchTag As String = "", Optional ByVal strDbType As String = "ACCESS") As DataSet
        ' Set to a new DataSet right inside the Try, so callers get an empty DataSet rather than
        ' Nothing when a query fails; only a failure before that point returns Nothing.
        Dim objdataset As DataSet = Nothing
        Try
            objdataset = New DataSet()
            ' The Using block disposes the connection on every exit path, including after the
            ' inner Catch has shown an error.
            Using objConnection As New OleDbConnection(connectionString)
                Dim objCommand As New OleDbCommand
                Dim dt As New DataTable
                Dim dt2 As New DataTable
                Dim Transaction As OleDbTransaction
                ' Stretches the end date to the last second of its day. For example, an end date
                ' at midnight of day X becomes X 23:59:59.
                dt_End = dt_End.AddHours(23).AddMinutes(59).AddSeconds(59)
                Try
                    Dim i, j, k, Min, l, IntEmpId As Integer, dateval As Date, qry As String
                    objConnection.Open()
                    Transaction = objConnection.BeginTransaction()
                    objCommand.Connection = objConnection
                    objCommand.Transaction = Transaction
                    ' Adds one more day to the range, so X 23:59:59 becomes X+1 23:59:59. Punches
                    ' made after midnight on a shift that starts on the last requested day are
                    ' then fetched and can be attributed back to that day. The extra day is
                    ' removed again from @dt_End later on.
                    dt_End = dt_End.AddDays(1)
                    ' Both parameters stay on objCommand for the whole method, so every later
                    ' statement that uses @dt_Start or @dt_End sees these values until @dt_End is
                    ' reset.
                    objCommand.Parameters.Add("@dt_Start", OleDbType.Date, 16).Value = dt_Start
                    objCommand.Parameters.Add("@dt_End", OleDbType.Date, 16).Value = dt_End
                    ' Reads each punch of the employees listed in the table named by strEmpId,
                    ' within the widened range, for devices above '0' and companies above 0. The
                    ' join to category_master_tra with rule_id 1 supplies time_value, the minute
                    ' window used to drop repeated punches. Tag starts as 'N' (kept), Indate is
                    ' the punch's calendar date, and shift_id starts at 0 for the shift passes.
                    ' Rows come ordered by employee and time, which the loop below relies on.
                    objCommand.CommandText = "SELECT T1.punch_month,T1.Emp_id,T1.Card_Number ,format(T1.Att_PunchDownDate,'yyyy/MM/dd') as Att_PunchDownDate ,  " & _
                                                " T1.att_punchrecdate,T1.Dev_Id,T1.Dev_Location,T1.Dev_Direction,T1.Punch_RawDate,T1.Dev_Verify,T1.Punch_Tag,T1.Aprved_Tag," & _
                                                "T1.Apl_userid,T1.comp_id,T1.remarks,(select count(*) from tran_deviceattrec " & _
                                                " where emp_id=T1.emp_id and att_punchrecdate<T1.att_punchrecdate ) as row,e.time_value,'N' as tag," & _
                                                "cdate(format(T1.att_punchrecdate,'yyyy/MM/dd')) as Indate,0 as shift_id " & _
                                                " FROM  ((tran_deviceattrec T1 inner join employees d on T1.emp_id=d.employee_id )" & _
                                                " inner join category_master_tra e on (e.id=d.category_id and  e.rule_id=1)) " & _
                                                " where T1.dev_id>'0' and T1.comp_id>0 and T1.emp_id in (select * from " & strEmpId & ") and cdate(T1.att_punchrecdate) between cdate(@dt_Start) and  " & _
                                                " cdate(@dt_End)  order by T1.emp_id,T1.att_punchrecdate"
                    ' InitializeDataAdapter is handed the prepared command before
                    ' AccessDataAdapter.Fill reads its result.
                    Call InitializeDataAdapter(objCommand, "ACCESS")
                    AccessDataAdapter.Fill(dt)
                    ' dt stays the unchanged source that is read, while the 'D' marks go into the
                    ' copy dt2. Copy keeps row order, so index L points to the same punch in both
                    ' tables.
                    dt2 = dt.Copy
                    Dim dt3 As New DataTable
                    ' The distinct employee ids drive the outer loop, and each pass scans only
                    ' that employee's rows of dt.
                    dt3 = dt.DefaultView.ToTable(True, "Emp_id")
                    For i = 0 To dt3.Rows.Count - 1
                        IntEmpId = dt3.Rows(i)(0)
                        For L = 0 To dt.Rows.Count - 1
                            If IntEmpId = dt.Rows(L).Item("Emp_id") Then
                                ' Counts this employee's punches that share the row's Indate. The
                                ' filter compares Indate against dateval formatted as a string.
                                dateval = dt.Rows(L).Item("Indate")
                                qry = String.Format("Convert([Indate],'System.DateTime') = '{0}'", dateval)
                                j = dt.Compute("count(att_punchrecdate)", "" & qry & " and emp_id=" & IntEmpId.ToString & "")
                                Min = 0
                                ' A lone punch on its day cannot be near another punch of that
                                ' day, so it is kept as 'N'.
                                If j = 1 Then
                                    dt2.Rows(L).Item("Tag") = "N"
                                Else
                                    Dim CurrDate, NextDate As DateTime
                                    CurrDate = IIf(IsDBNull(dt.Rows(L).Item("att_punchrecdate")), 0, dt.Rows(L).Item("att_punchrecdate"))
                                    Dim tag As String
                                    tag = dt2.Rows(L).Item("Tag")
                                    ' time_value is the minute window taken from the rule-1
                                    ' category of the employee. A later punch closer than this to
                                    ' a kept base punch is dropped.
                                    Min = dt.Rows(L).Item("time_value")
                                    Dim I_R As Integer = 0
                                    ' Only rows still tagged 'N' act as a base. A row already
                                    ' marked 'D' by an earlier base is not used to drop later
                                    ' punches.
                                    If tag = "N" Then
                                        Dim Total_Min As Integer
                                        ' From a kept punch, every later punch of the same
                                        ' employee less than time_value minutes after it is marked
                                        ' 'D'. With time_value 5 and punches at 09:00, 09:03 and
                                        ' 09:07, only 09:03 is dropped: 09:07 is 7 minutes from
                                        ' 09:00, and 09:03 is never used as a base. The row
                                        ' itself is skipped; a punch in the same clock minute
                                        ' counts 0 and is dropped.
                                        For I_R = L To dt.Rows.Count - 1
                                            If IntEmpId = dt.Rows(I_R).Item("Emp_id") Then
                                                NextDate = dt.Rows(I_R).Item("att_punchrecdate")
                                                Total_Min = DateDiff(DateInterval.Minute, CurrDate, NextDate)
                                                If I_R <> L Then
                                                    If Total_Min < Min Then
                                                        dt2.Rows(I_R).Item("Tag") = "D"
                                                    End If
                                                End If
                                            End If
                                        Next
                                    End If
                                End If

                            End If
                        Next
                    Next
                    ' The filter limits dt2's DefaultView to kept punches. ToTable on that view is
                    ' what gets inserted below.
                    dt2.DefaultView.RowFilter = "Tag='N'"
                    Dim qrytempTable, qrytempTable3, qrytempTable4 As String
                    qrytempTable = Create_RandomTableName() & "_emppunchdtlA"
                    ' Removing tag, time_value and row makes dt2 carry the same columns as the
                    ' temporary table created next.
                    dt2.Columns.Remove("tag")
                    dt2.Columns.Remove("time_value")
                    dt2.Columns.Remove("row")
                    ' SELECT INTO with the always-false condition 1=2 creates an empty table with
                    ' the punch column layout and no rows. BlukInsert_Table then fills it with the
                    ' kept punches.
                    objCommand.CommandText = "SELECT T1.punch_month,T1.Emp_id,T1.Card_Number ,format(T1.Att_PunchDownDate,'yyyy/MM/dd') as Att_PunchDownDate ,  " & _
                                                " T1.att_punchrecdate,T1.Dev_Id,T1.Dev_Location,T1.Dev_Direction,T1.Punch_RawDate,T1.Dev_Verify,T1.Punch_Tag,T1.Aprved_Tag," & _
                                                "T1.Apl_userid,T1.comp_id,T1.remarks,cdate(format(T1.att_punchrecdate,'yyyy/MM/dd')) as Indate,0 as shift_id into " & qrytempTable & _
                                                " FROM  tran_deviceattrec T1  where 1=2"
                    objCommand.ExecuteNonQuery()
                    Call BlukInsert_Table(objConnection, objCommand, dt2.DefaultView.ToTable(), qrytempTable, "ACCESS", "")
                    qrytempTable3 = Create_RandomTableName() & "_emp_shift_schedule"
                    ' Builds the night-shift windows from each employee's shift schedule in the
                    ' range, limited to shifts with status 'N'. InTime is the shift start minus
                    ' the rule-17 time_value in hours, and OutTime is the shift end on the next
                    ' day plus the rule-18 time_value in hours. For example, a 22:00–06:00 shift
                    ' on day D with values 2 and 3 gives a window from D 20:00 to D+1 09:00.
                    objCommand.CommandText = "select a.employee_id,a.curr_shift_id,dateadd('h',-d.time_value,format([a.month_date],'short Date') &' ' & format([b.shift_start],'Short Time'))  as InTime, " & _
                                             "dateadd('h',e.time_value,iif(b.shift_status='N',dateadd('d',1,a.month_date), a.month_date) &' ' & format(b.shift_end,'Short Time') )  as outTime into " & qrytempTable3 & _
                                             "  from ((((emp_shift_schedule a inner join shift_master b on (a.curr_shift_id=b.id and b.shift_status='N')) " & _
                                             "inner join employees c on c.employee_id=a.employee_id) inner join category_master_tra d on (d.id=c.category_id and d.rule_id =17)) " & _
                                             "inner join category_master_tra e on (e.id=c.category_id and e.rule_id =18)) where cdate(a.month_date) between cdate(@dt_Start) " & _
                                             " and cdate(@dt_End) and a.employee_id in (select * from " & strEmpId & ")"
                    objCommand.ExecuteNonQuery()
                    ' Gives each punch inside a scheduled night window that schedule's shift, and
                    ' moves its Indate to the date of InTime. In the example above, a punch at D+1
                    ' 02:00 is then counted on day D.
                    objCommand.CommandText = "UPDATE  " & qrytempTable & " INNER JOIN  " & qrytempTable3 & "   ON( [" & qrytempTable & "].[emp_id] = [" & qrytempTable3 & "].[employee_id] " & _
                                                                                                                                                " and  cdate([" & qrytempTable & "].[att_punchrecdate]) between [" & qrytempTable3 & "].[intime] and [" & _
                                                                                                                                                qrytempTable3 & "].[outtime] ) SET [" & qrytempTable & "].[shift_id]  = [" & _
                                                                                                                                                qrytempTable3 & "].[curr_shift_id] ,[" & qrytempTable & "].[indate]= cdate(format([" & qrytempTable3 & "].[intime ],'yyyy/MM/dd')) "
                    objCommand.ExecuteNonQuery()
                    ' For day shifts (status 'D'), a schedule entry on the punch's own Indate sets
                    ' the shift_id. No Indate move is needed because a day shift stays within one
                    ' date.
                    objCommand.CommandText = "UPDATE ((  " & qrytempTable & " INNER JOIN  emp_shift_schedule   ON( [" & qrytempTable & "].[emp_id] = [emp_shift_schedule].[employee_id]  and  cdate([" & qrytempTable & "].[indate]) = [emp_shift_schedule].[month_date]  ) )" & _
                     " inner join shift_master on( [shift_master].[id]= [emp_shift_schedule].[curr_shift_id]  and [shift_master].[shift_status]='D' )) SET [" & qrytempTable & "].[shift_id]  =[emp_shift_schedule].[curr_shift_id]"
                    objCommand.ExecuteNonQuery()
                    Dim qrytempTable9 As String
                    qrytempTable9 = Create_RandomTableName() & "_ShiftDays"
                    ' Creates a one-column table of days. Month_Calender is called to fill it for
                    ' the widened range, and the default-shift windows below cross-join against
                    ' it.
                    objCommand.CommandText = "create table  " & qrytempTable9 & "([Days] datetime) "
                    objCommand.ExecuteNonQuery()
                    Call Month_Calender(objConnection, objCommand, dt_Start, dt_End, qrytempTable9, "Days", "Y")
                    qrytempTable4 = Create_RandomTableName() & "_default_Shift"
                    ' For employees whose own default shift is a night shift, builds one window
                    ' per calendar day by pairing every employee with every row of the day table.
                    ' The window uses the same formula as the scheduled windows: start minus the
                    ' rule-17 hours, end on the next day plus the rule-18 hours.
                    objCommand.CommandText = "select * into " & qrytempTable4 & "  from (select dateadd('h',-D.time_value,format([a.days],'short Date') " & _
                                             "&' ' & format([D.shift_start],'Short Time'))  as InTime, " & _
                                             "dateadd('h',D.time_valueN,iif(D.shift_status='N',dateadd('d',1,a.days), a.days) &' " & _
                                             "' & format(D.shift_end,'Short Time') )  as outTime,D.employee_id,D.shift_id  " & _
                                             "from (select  d.time_value as time_value,e.time_value as time_valueN,c.shift_start as shift_start,c.shift_end,c.shift_status," & _
                                             "b.employee_id,b.shift_id  from ((( employees b " & _
                                             "inner join shift_master c on (b.shift_id=c.id and c.shift_status='N')) inner join " & _
                                             " category_master_tra d on (d.id=b.category_id and d.rule_id =17)) " & _
                                             " inner join category_master_tra e on (e.id=b.category_id and e.rule_id =18)) where b.employee_id in (select * from " & strEmpId & ") ) as D," & qrytempTable9 & " " & _
                                             " a order by  D.employee_id,a.days ) as res"
                    objCommand.ExecuteNonQuery()
                    ' Only punches still without a shift (0 or null) take a default night window.
                    ' Scheduled shifts set above are not overwritten, and Indate moves to the
                    ' window's start date.
                    objCommand.CommandText = "update  " & qrytempTable & "  inner join " & qrytempTable4 & " " & _
                                                " on ([" & qrytempTable4 & "].[employee_id]=[" & qrytempTable & "].[emp_id] and ( [" & qrytempTable & "].[shift_id]=0 or [" & qrytempTable & "].[shift_id] is null ) and [" & qrytempTable & "].[att_punchrecdate] between cdate([" & qrytempTable4 & "].[intime]) and cdate([" & qrytempTable4 & "].[outtime]) )  set [" & qrytempTable & "].[shift_id]=[" & qrytempTable4 & "].[shift_id] ,[" & qrytempTable & "].[indate]=format([" & qrytempTable4 & "].[Intime],'Short Date') "
                    objCommand.ExecuteNonQuery()
                    ' For employees whose default shift is a day shift, applies it to punches
                    ' still lacking a shift, but only where the schedule has no entry for that
                    ' employee and Indate.
                    objCommand.CommandText = "update (( " & qrytempTable & "  inner join employees on ([employees].[employee_id]=[" & qrytempTable & "].[emp_id] and [" & qrytempTable & "].[shift_id]=0 or [" & qrytempTable & "].[shift_id] is null ))  inner join shift_master on ([shift_master].[id]=[employees].[shift_id] and [shift_master].[shift_status]='D')) " & _
                                " set [" & qrytempTable & "].[shift_id]=[employees].[shift_id] where (select count(curr_shift_id) from emp_shift_schedule where employee_id=[" & qrytempTable & "].[emp_id]  and " & _
                                "   cdate([emp_shift_schedule].[month_date])=cdate([" & qrytempTable & "].[indate]))=0  "
                    objCommand.ExecuteNonQuery()
                    ' Where the schedule entry for the punch's Indate has curr_shift_id 1001 or
                    ' 1002, the employee's default shift is applied instead.
                    objCommand.CommandText = "update ((" & qrytempTable & "  inner join employees on ([employees].[employee_id]=[" & qrytempTable & "].[emp_id] and [" & qrytempTable & "].[shift_id]=0 or [" & qrytempTable & "].[shift_id] is null )) " & _
                                                 " inner join emp_shift_schedule on ([emp_shift_schedule].[employee_id]=[" & qrytempTable & "].[emp_id] and cdate([" & qrytempTable & "].[indate])=cdate([emp_shift_schedule].[month_date]) and" & _
                                                 " [emp_shift_schedule].[curr_shift_id] in (1001,1002)))  set  [" & qrytempTable & "].[shift_id]=[employees].[shift_id] "
                    objCommand.ExecuteNonQuery()
                    Dim qrytempTable8 As String
                    qrytempTable8 = Create_RandomTableName() & "_emppunchdtl"
                    ' Only punches that ended up with a shift (shift_id > 0) go into the next
                    ' stage. row_order starts at 0 and is numbered below.
                    objCommand.CommandText = "select *,0 as row_order into " & qrytempTable8 & " from " & qrytempTable & " where shift_id>0  "
                    objCommand.ExecuteNonQuery()

                    ' Each employee-day with an odd number of punches gets one extra row with
                    ' punch_tag 'Manual', approved tag 'A' and comp_id 0, so the day can be split
                    ' into in/out pairs. Its values are the group's maxima, so its time repeats
                    ' the latest punch. For example, punches at 09:00, 13:00 and 18:00 gain a
                    ' second 18:00 row.
                    objCommand.CommandText = "insert into  " & qrytempTable8 & "  (emp_id,punch_month,Indate,Att_punchrecdate,Dev_id,Punch_RawDate,punch_tag,Aprved_tag,card_number,comp_id,dev_location,apl_userid,Att_Punchdowndate,dev_direction,dev_verify,shift_id,remarks,row_order) " & _
                                             "select distinct a.Emp_id,max(a.punch_month) as punch_month ,a.Indate, max(a.att_punchrecdate) as att_punchrecdate ,max(a.Dev_id) as Dev_id,max(a.Punch_RawDate) as Punch_RawDate," & _
                                             "'Manual' as punch_tag,'A' as Aprved_Tag,max(a.card_number) as card_number,0 as comp_id,max(a.dev_location) as dev_location,max(a.apl_userid) as apl_userid ," & _
                                             "max(a.att_punchdowndate) as att_punchdowndate ,max(a.dev_direction) as dev_direction ,max(a.dev_verify) as Dev_verify,max(shift_id) as shift_id,'' as remarks,0 as row_order" & _
                                             " from  " & qrytempTable8 & "  a GROUP BY  a.Indate,a.emp_id having COUNT(a.Indate) mod 2=1 ORDER BY max(a.att_punchrecdate) "
                    objCommand.ExecuteNonQuery()
                    ' Sets comp_id from the employee record on every row, which replaces the 0
                    ' given to the added Manual rows.
                    objCommand.CommandText = "update " & qrytempTable8 & " inner join employees on [employees].[employee_id]=[" & qrytempTable8 & "].[emp_id] set [" & qrytempTable8 & "].[comp_id] =[employees].[comp_id]"
                    objCommand.ExecuteNonQuery()
                    ' Ordering by employee and punch time is needed, because the numbering loop
                    ' below detects a new employee only by comparing a row with the next one.
                    objCommand.CommandText = "select * from " & qrytempTable8 & " order by emp_id, att_punchrecdate"
                    Call InitializeDataAdapter(objCommand, "ACCESS")
                    dt = New DataTable
                    AccessDataAdapter.Fill(dt)
                    ' Numbers each employee's rows 1..n in time order, across all of that
                    ' employee's days. With three rows for one employee, the first two take SN 1
                    ' and 2, and the last sees a different next employee, takes SN+1 = 3, and
                    ' resets SN to 0. The final row of the table has no next row and takes SN+1.
                    Dim SN As Integer = 0
                    For k = 0 To dt.Rows.Count - 1
                        IntEmpId = dt.Rows(k).Item("emp_id")
                        If k = dt.Rows.Count - 1 Then
                            dt.Rows(k).Item("row_order") = SN + 1
                        Else
                            If IntEmpId = dt.Rows(k + 1).Item("emp_id") Then
                                SN = SN + 1
                                dt.Rows(k).Item("row_order") = SN
                            Else
                                dt.Rows(k).Item("row_order") = SN + 1
                                SN = 0
                            End If
                        End If
                    Next
                    ' Writes the numbered rows into the punch table through BlukInsert_Table, so
                    ' that the next queries can read row_order.
                    Call BlukInsert_Table(objConnection, objCommand, dt, qrytempTable8, "ACCESS", "")
                    Dim qrytempTable1 As String
                    qrytempTable1 = Create_RandomTableName() & "_punchrec"
                    ' Keeps only rows whose shift exists in shift_master and adds an empty
                    ' punch_status. sno is the count of the same employee's rows on the same
                    ' Indate with row_order at or below this row's, which is the row's position
                    ' within that day.
                    objCommand.CommandText = "select *, (select count(*) from  " & qrytempTable8 & " s where cdate(s.indate)=cdate(BB.indate) and row_order<=a.row_order and emp_id=a.emp_id   ) as sno into " & _
                                             qrytempTable1 & "  from (select a.*,'' as punch_status from  " & qrytempTable8 & " a inner join shift_master b" & _
                                             " on a.shift_id=b.id) as BB  order by a.emp_id,a.row_order,a.att_punchrecdate"
                    objCommand.ExecuteNonQuery()
                    ' Odd row_order marks an in punch ('I') and even marks an out punch ('O'). For
                    ' example, row_order 1 gives 'I' and row_order 2 gives 'O'.
                    objCommand.CommandText = "update " & qrytempTable1 & " set punch_status=iif(row_order mod 2=1 ,'I' , 'O' ) "
                    objCommand.ExecuteNonQuery()
                    ' Rows without an Indate cannot be grouped into a day, so they are removed
                    ' before pairing.
                    objCommand.CommandText = "delete from " & qrytempTable1 & " where indate is null"
                    objCommand.ExecuteNonQuery()
                    Dim qrytempTable2 As String
                    qrytempTable2 = Create_RandomTableName() & "_punch_data"
                    ' Pairs each 'I' row with the 'O' row of the same employee and Indate whose
                    ' sno is one higher, giving enter_time and out_time. For example, 09:00 at sno
                    ' 1 and 13:00 at sno 2 give 09:00–13:00. With no such 'O' row, the left join
                    ' yields null and out_time repeats enter_time.
                    objCommand.CommandText = "select distinct  a.emp_id,a.punch_month,a.indate,a.att_punchrecdate as  enter_time,iif(isnull(c.att_punchrecdate),a.att_punchrecdate,c.att_punchrecdate) as  out_time,a.dev_id,a.punch_tag,a.aprved_tag,a.card_number,a.comp_id,a.dev_location,a.apl_userid,a.att_punchdowndate,a.dev_direction,a.dev_verify,a.punch_rawdate,a.sno,a.row_order,a.shift_id,a.remarks into  " & qrytempTable2 & " from (( " & qrytempTable1 & " a inner join  " & qrytempTable1 & " b" & _
                                             " on (a.emp_id=b.emp_id and a.indate=b.indate and a.punch_status='I' and a.sno=b.sno)) left  join  " & qrytempTable1 & " c on (a.emp_id=c.emp_id and a.indate=c.indate and c.punch_status='O' and c.sno=(a.sno+1)))  order by a.emp_id,a.indate "
                    objCommand.ExecuteNonQuery()
                    Dim qrytempTable7 As String
                    qrytempTable7 = Create_RandomTableName() & "_emppunch"
                    ' Total_Minute is the span of each pair in minutes, so 09:00–13:00 gives 240
                    ' and an unmatched in punch gives 0. The employee's shift, holiday and leave
                    ' groups are added, together with fixed starting values for the status and
                    ' minute columns.
                    objCommand.CommandText = "select distinct a.*,DATEDIFF('n',a.enter_time,a.out_time) as Total_Minute,1005 as I_half,1005 as II_half,1005 as Work_status," & _
                                                  " DATEDIFF('n',a.enter_time,a.out_time) as Total_Min,b.shift_groupid,b.holiday_group,b.leave_group,1005 as work_id,'Full Day' as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute into " & qrytempTable7 & "  from " & qrytempTable2 & " a inner join  employees b on a.emp_id=b.employee_id  " & _
                                                  "order by a.emp_id,enter_time "
                    objCommand.ExecuteNonQuery()

                    ' Restores @dt_End to the requested last day at 23:59:59, so the statements
                    ' that follow keep only days inside the range the caller asked for.
                    objCommand.Parameters("@dt_End").Value = dt_End.AddDays(-1)
                    ' A pair whose out time lies before its in time has negative minutes and is
                    ' dropped.
                    objCommand.CommandText = "delete from " & qrytempTable7 & " where total_minute<0 "
                    objCommand.ExecuteNonQuery()
                    objCommand.CommandText = "update " & qrytempTable7 & " set total_minute=0 where work_status=1007  "
                    objCommand.ExecuteNonQuery()
                    objCommand.CommandText = "update " & qrytempTable7 & " set  total_min=datediff('n',enter_time,out_time)"
                    objCommand.ExecuteNonQuery()
                    ' Removes the shift-assigned punches whose working day falls in the extra day
                    ' fetched earlier, or before the start.
                    objCommand.CommandText = "delete from " & qrytempTable1 & " where  cdate(indate)< cdate(@dt_Start) or cdate(indate)> cdate(@dt_End) "
                    objCommand.ExecuteNonQuery()
                    Dim qrytempTable6_1 As String
                    qrytempTable6_1 = Create_RandomTableName() & "_All_Punch"
                    ' intRepType 1 reports only punches on days that have a zero-minute pair, such
                    ' as an in punch with no matching out. intRepType 0 reports every punch.
                    ' intRepType 2 reports punches only on days without such a pair.
                    If intRepType = 1 Then
                        ' Limits the report to employees with left_date 01/01/1900 or on or after
                        ' the first of the start month, and with join_date on or before the last
                        ' day of the end month. DateSerial with day 0 of the next month gives that
                        ' last day; for an end date in March, it gives March 31.
                        objCommand.CommandText = "select distinct a.employee_code as [Employee Code], a.card_no as  [Card No], " & _
                                            "trim(a.employee_fname) & ' ' & trim(iif(isnull(a.employee_lname),'',a.employee_lname)) as [Employee Name]," & _
                                            "f.name as [Branch], g.name as [Department], h.name as [Designation],a.machine_no as [Machine No]," & _
                                            "a.employee_id,i.company_nm as [Company Name],b.att_punchrecdate,cdate(d.indate) as Punch_Date," & _
                                            "iif(isnull(b.punch_tag),'',b.punch_tag) as punch_from,Switch(iif(isnull(b.aprved_tag),'',b.aprved_tag)='A' ,'Added', " & _
                                            "iif(isnull(b.aprved_tag),'',b.aprved_tag)= 'U' ,'Updated', iif(isnull(b.aprved_tag),'',b.aprved_tag)= 'D', 'Device',True, '') " & _
                                            " as aprved_tag,Switch(iif(isnull(b.punch_tag),0,b.punch_tag)='Device',1,True,0) as punch_tag," & _
                                            " iif(isnull(e.disp_name),'',e.disp_name) as shift,format([e.shift_start],'short time') as in_time,format([e.shift_end],'short time') as out_time,b.remarks,b.dev_id " & _
                                            " into " & qrytempTable6_1 & _
                                            " from ((((((((employees a inner join branch_master f on a.branch_id=f.id)" & _
                                            " inner join emp_common_master g on (a.department_id=g.id and g.tag_type='department'))" & _
                                            " inner join emp_common_master h on (a.designation_id=h.id and h.tag_type='designation'))" & _
                                            " inner join company_detail i on (a.comp_id=i.id)) " & _
                                            " inner join " & qrytempTable & "  b on (a.employee_id=b.emp_id and ((cdate(a.left_date)=cdate('01/01/1900') or  (cdate(a.left_date) >= DateSerial(Year(cdate(@dt_Start)), Month(cdate(@dt_Start)), 1))) and  (a.join_date<=DateSerial(Year(cdate(@dt_End)), Month(cdate(@dt_End)) + 1, 0))))) inner join " & _
                                             qrytempTable7 & "  c on (b.emp_id=c.emp_id and c.total_minute=0)) inner join " & _
                                             qrytempTable1 & " d on (a.employee_id=d.emp_id)) inner join shift_master e on (d.shift_id=e.id and cdate(d.indate) between cdate(@dt_Start) and cdate(@dt_End))) " & _
                                             "where b.att_punchrecdate=d.att_punchrecdate and c.indate=d.indate"

                    Else
                        ' Same report columns as the other cases, but without the join to the
                        ' paired-span table, so every shift-assigned punch in range appears.
                        If intRepType = 0 Then
                            objCommand.CommandText = "select distinct a.employee_code as [Employee Code], a.card_no as  [Card No], " & _
                                                "trim(a.employee_fname) & ' ' & trim(iif(isnull(a.employee_lname),'',a.employee_lname)) " & _
                                                "as [Employee Name],f.name as [Branch], g.name as [Department], h.name as [Designation],a.machine_no as [Machine No]," & _
                                                "a.employee_id,i.company_nm as [Company Name],b.att_punchrecdate,cdate(d.indate) as Punch_Date," & _
                                                "iif(isnull(b.punch_tag),'',b.punch_tag) as punch_from,Switch(iif(isnull(b.aprved_tag),'',b.aprved_tag)='A' ,'Added', " & _
                                                "iif(isnull(b.aprved_tag),'',b.aprved_tag)= 'U' ,'Updated', iif(isnull(b.aprved_tag),'',b.aprved_tag)= 'D', 'Device',True, '') " & _
                                                " as aprved_tag,Switch(iif(isnull(b.punch_tag),0,b.punch_tag)='Device',1,True,0) as punch_tag," & _
                                                " iif(isnull(e.disp_name),'',e.disp_name) as shift,format([e.shift_start],'short time') as in_time,format([e.shift_end],'short time') as out_time,b.remarks,b.dev_id " & _
                                                " into " & qrytempTable6_1 & _
                                                " from (((((((employees a inner join branch_master f on a.branch_id=f.id)" & _
                                                " inner join emp_common_master g on (a.department_id=g.id and g.tag_type='department'))" & _
                                                " inner join emp_common_master h on (a.designation_id=h.id and h.tag_type='designation'))" & _
                                                " inner join company_detail i on (a.comp_id=i.id)) " & _
                                                " inner join " & qrytempTable & "  b on (a.employee_id=b.emp_id and ((cdate(a.left_date)=cdate('01/01/1900') or  (cdate(a.left_date) >= DateSerial(Year(cdate(@dt_Start)), Month(cdate(@dt_Start)), 1))) and  (a.join_date<=DateSerial(Year(cdate(@dt_End)), Month(cdate(@dt_End)) + 1, 0))))) inner join " & _
                                                 qrytempTable1 & " d on (a.employee_id=d.emp_id)) inner join shift_master e on (d.shift_id=e.id and cdate(d.indate) between cdate(@dt_Start) and cdate(@dt_End))) " & _
                                                 "where b.att_punchrecdate=d.att_punchrecdate"
                        Else
                            If intRepType = 2 Then
                                ' Deletes every pair on an employee-day that has any zero-minute
                                ' pair. The join below then leaves only days whose punches all
                                ' paired with a positive span.
                                objCommand.CommandText = "delete from " & qrytempTable7 & " as a where indate in (select indate from " & qrytempTable7 & " where emp_id=a.emp_id and indate=a.indate and total_minute=0)"
                                objCommand.ExecuteNonQuery()
                                objCommand.CommandText = "select distinct a.employee_code as [Employee Code], a.card_no as  [Card No], " & _
                                                   "trim(a.employee_fname) & ' ' & trim(iif(isnull(a.employee_lname),'',a.employee_lname)) " & _
                                                    "as [Employee Name],f.name as [Branch], g.name as [Department], h.name as [Designation],a.machine_no as [Machine No]," & _
                                                    "a.employee_id,i.company_nm as [Company Name],b.att_punchrecdate,cdate(d.indate) as Punch_Date," & _
                                                    "iif(isnull(b.punch_tag),'',b.punch_tag) as punch_from,Switch(iif(isnull(b.aprved_tag),'',b.aprved_tag)='A' ,'Added', " & _
                                                    "iif(isnull(b.aprved_tag),'',b.aprved_tag)= 'U' ,'Updated', iif(isnull(b.aprved_tag),'',b.aprved_tag)= 'D', 'Device',True, '') " & _
                                                    " as aprved_tag,Switch(iif(isnull(b.punch_tag),0,b.punch_tag)='Device',1,True,0) as punch_tag," & _
                                                    " iif(isnull(e.disp_name),'',e.disp_name) as shift,format([e.shift_start],'short time') as in_time,format([e.shift_end],'short time') as out_time,b.remarks,b.dev_id " & _
                                                    " into " & qrytempTable6_1 & _
                                                    " from ((((((((employees a inner join branch_master f on a.branch_id=f.id)" & _
                                                    " inner join emp_common_master g on (a.department_id=g.id and g.tag_type='department'))" & _
                                                    " inner join emp_common_master h on (a.designation_id=h.id and h.tag_type='designation'))" & _
                                                    " inner join company_detail i on (a.comp_id=i.id)) " & _
                                                    " inner join " & qrytempTable & "  b on (a.employee_id=b.emp_id and ((cdate(a.left_date)=cdate('01/01/1900') or  (cdate(a.left_date) >= DateSerial(Year(cdate(@dt_Start)), Month(cdate(@dt_Start)), 1))) and  (a.join_date<=DateSerial(Year(cdate(@dt_End)), Month(cdate(@dt_End)) + 1, 0))))) inner join " & _
                                                    qrytempTable7 & "  c on (b.emp_id=c.emp_id)) inner join " & _
                                                     qrytempTable1 & " d on (a.employee_id=d.emp_id)) inner join shift_master e on (d.shift_id=e.id and cdate(d.indate) between cdate(@dt_Start) and cdate(@dt_End))) " & _
                                                     "where b.att_punchrecdate=d.att_punchrecdate and c.indate=d.indate"
                            End If
                        End If

                    End If
                    ' Runs the SELECT INTO chosen above, which creates the report table read next.
                    objCommand.ExecuteNonQuery()
                    ' Device code and punch tag are optional filters, and each non-empty one adds
                    ' a condition. Val turns the punch tag into the number compared with the 0/1
                    ' punch_tag column, and quotes in the device code are doubled to keep the SQL
                    ' literal intact.
                    If strDevice_Code.Trim.Length > 0 And strPunchTag.Trim.Length > 0 Then
                        ' For numeric employee codes, Row_num is the code left-padded with zeros
                        ' to 49 characters, so text ordering follows numeric order: "42" sorts
                        ' before "100". Non-numeric codes sort as their trimmed text.
                        objCommand.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & qrytempTable6_1 & " where employee_id > 0 " & _
                                                  " and dev_id = '" & strDevice_Code.Replace("'", "''") & "' and punch_tag=" & Val(strPunchTag) & " order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code]))," & _
                                                  "att_punchrecdate"
                    Else
                        If strDevice_Code.Trim.Length = 0 And strPunchTag.Trim.Length > 0 Then
                            objCommand.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & qrytempTable6_1 & " where employee_id > 0 " & _
                                                      " and punch_tag=" & Val(strPunchTag) & " order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code]))," & _
                                                      "att_punchrecdate"
                        Else
                            If strDevice_Code.Trim.Length > 0 And strPunchTag.Trim.Length = 0 Then
                                objCommand.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & qrytempTable6_1 & " where employee_id > 0 " & _
                                                           " and dev_id = '" & strDevice_Code.Replace("'", "''") & "' order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code]))," & _
                                                           "att_punchrecdate"
                            Else
                                objCommand.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & qrytempTable6_1 & " where employee_id > 0  order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code]))," & _
                                                           "att_punchrecdate"
                            End If
                        End If
                    End If
                    Call InitializeDataAdapter(objCommand, "ACCESS")
                    ' The report rows become the "Present_Absent" table of the returned DataSet.
                    AccessDataAdapter.Fill(objdataset, "Present_Absent")
                Catch ex As Exception
                    ' On failure the transaction is rolled back and the message is shown. The
                    ' method still returns the DataSet, which holds no table when the failure came
                    ' before the final fill.
                    If Transaction IsNot Nothing Then
                        Transaction.Rollback()
                    End If
                    MsgBox(ex.Message)
                Finally
                    ' No commit is issued, so the transaction is still attached to its connection
                    ' after a successful run, and it is rolled back here. After the Catch has
                    ' rolled it back, Connection is Nothing, so this check prevents a second
                    ' rollback.
                    If Transaction IsNot Nothing AndAlso Transaction.Connection IsNot Nothing Then
                        Transaction.Rollback()
                    End If
                    ' Runs after every attempt, whether it succeeded or failed, and passes the
                    ' name of the employee-list table.
                    Call Drop_Table(connectionString, strEmpId)
                End Try
            End Using
        Catch ex As Exception
            ' Catches errors raised outside the inner Try, such as a failure to create the
            ' connection, and shows them in the same way.
            MsgBox(ex.Message)
        End Try
        Return objdataset
    End Function
End Module
