' Builds an attendance punch report for a set of employees over a date range. One OleDb
' transaction carries the whole run. Raw device punches are loaded and near-duplicates are dropped
' in memory. Each remaining punch gets a shift and an attendance date, taken from the shift
' schedule first and the employee's default shift second. Punches are then paired per employee and
' day, odd days are padded, and each punch is numbered and labelled In or Out. The chain of
' randomly named work tables is read back into a DataSet table named Present_Absent. Every step
' after the first reads the work table the step before it created, so the steps must run in this
' order.
Imports System.Security
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess.Types


Partial Module DalModuleFunction


    ''' <summary>
    ''' strEmpId is the name of a table holding the employee ids to include; every query reads it
    ''' through "in (select * from ...)". intRepType picks the result set: 0 gives all paired
    ''' punches, 1 gives only days with a zero-length pair, and 2 drops those days. strDevice_Code
    ''' and strPunchTag optionally narrow the final rows. Errors are shown in a message box rather
    ''' than thrown, so callers get back the DataSet as far as it was filled, which may be empty.
    ''' </summary>
    Function MySP_PunchMatrix(ByVal connectionString As String, ByVal strEmpId As String, ByVal dt_Start As DateTime, ByVal dt_End As DateTime, Optional ByVal intRepType As Integer = 0, Optional ByVal strDevice_Code As String = "", Optional ByVal strPunchTag As String = "", Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim MyDs As DataSet = Nothing
        Try
            Dim intEmp_Id As Integer, dr_show As DataTable, Temp_dr_show As DataTable
            Dim intCount As Integer, intCount_1 As Integer, intCount_2 As Integer, dtCurrent As Date, intTotalMin As Integer
            Dim strEmpPunchTbl, strAllPunchTbl, strAllPunchTblA, strAllPunchTblb, strEmpPunchTblA, strEmpPunch As String
            Dim punchingdatediff As Integer, tag As String
            Dim strFilter As String
            Dim inTime As DateTime, intRow As Integer
            Dim strShiftSchedule, strShiftByShiftMaster, strShiftDayTbl As String
            Dim p_dt As DataTable

            ' MyDs is created before the connection opens, so it is what the function returns on
            ' any failure.
            MyDs = New DataSet

            Using MyCn As New OleDbConnection(connectionString)
                Dim MyCmd As New OleDbCommand
                Dim oDtable As New DataTable
                dr_show = New DataTable
                ' Moves the end date to 23:59:59 of that day, so the inclusive range covers the
                ' whole last day.
                dt_End = dt_End.AddHours(23).AddMinutes(59).AddSeconds(59)
                Dim MyTrans As OleDbTransaction = Nothing
                Try
                    'Begine Transaction
                    MyCn.Open()
                    ' All commands below share this transaction. It is never committed, and the
                    ' Finally block rolls it back after the results are already in MyDs.
                    MyTrans = MyCn.BeginTransaction()
                    MyCmd.Connection = MyCn
                    MyCmd.Transaction = MyTrans

                    ' One extra day is fetched so that night-shift punches after midnight
                    ' following the last day can still be matched to their shift. For example, an
                    ' end of 31-Mar becomes 01-Apr 23:59:59 here, and @dt_End is moved back to
                    ' 31-Mar 23:59:59 before the range is trimmed again.
                    dt_End = dt_End.AddDays(1)
                    ' Both parameters stay on MyCmd and are reused by every later command run
                    ' through it.
                    MyCmd.Parameters.Add("@dt_Start", OleDbType.Date, 16).Value = dt_Start
                    MyCmd.Parameters.Add("@dt_End", OleDbType.Date, 16).Value = dt_End

                    '30-09-2013
                    MyCmd.CommandText = "SELECT T1.punch_month,T1.Emp_id,T1.Card_Number ,format(T1.Att_PunchDownDate,'yyyy/MM/dd') as Att_PunchDownDate ,   T1.att_punchrecdate,T1.Dev_Id,T1.Dev_Location,T1.Dev_Direction,T1.Punch_RawDate,T1.Dev_Verify,T1.Punch_Tag,T1.Aprved_Tag,T1.Apl_userid,T1.comp_id,T1.remarks,(select count(*) from tran_deviceattrec  where emp_id=T1.emp_id and att_punchrecdate<T1.att_punchrecdate ) as row,e.time_value,'N' as tag,cdate(format(T1.att_punchrecdate,'yyyy/MM/dd')) as Indate,0 as shift_id  FROM  ((tran_deviceattrec T1 inner join employees d on T1.emp_id=d.employee_id ) inner join category_master_tra e on (e.id=d.category_id and  e.rule_id=1))  where T1.dev_id>'0' and T1.comp_id>0 and T1.emp_id in (select * from " & strEmpId & ") and cdate(T1.att_punchrecdate) between cdate(@dt_Start) and   cdate(@dt_End)  order by T1.emp_id,T1.att_punchrecdate" ' new code set as a known issue whereby duplicate punch records are saved. so all punch record is verified and then insertion
                    ' The query just set loads every punch in the widened range, sorted by
                    ' employee and time. It brings the rule 1 category value as time_value, which
                    ' is the duplicate window in minutes. It also starts every row with tag 'N',
                    ' Indate set to the punch's calendar date, and shift_id 0.
                    InitializeDataAdapter(MyCmd, "ACCESS")
                    AccessDataAdapter.Fill(oDtable)

                    ' The copy has the same row order as oDtable, so the same index reaches the
                    ' same punch in both tables. Tags are written only to the copy, while the scan
                    ' reads times from oDtable.
                    Temp_dr_show = oDtable.Copy

                    Dim distEmpRow As DataTable
                    distEmpRow = New DataTable
                    ' Distinct employee ids drive the outer loop. Each pass scans all rows and
                    ' acts only on that employee's rows.
                    distEmpRow = oDtable.DefaultView.ToTable(True, "Emp_id")


                    For intRow = 0 To distEmpRow.Rows.Count - 1
                        'Added for Task Number 37581
                        intEmp_Id = distEmpRow.Rows(intRow).Item(0)
                        For intCount_1 = 0 To oDtable.Rows.Count - 1

                            If intEmp_Id = oDtable.Rows(intCount_1)!Emp_id Then


                                'added on 19-may-2012
                                dtCurrent = oDtable.Rows(intCount_1)!Indate
                                ' Filter matching the rows whose attendance date equals the
                                ' current row's date. It is combined with the employee id below to
                                ' count that employee's punches on that day.
                                strFilter = String.Format("Convert([Indate],'System.DateTime') = '{0}'", dtCurrent)

                                intCount = oDtable.Compute("count(att_punchrecdate)", "" & strFilter & " and emp_id=" & intEmp_Id.ToString() & "")

                                intTotalMin = 0
                                ' A lone punch on its day is always kept.
                                If intCount = 1 Then
                                    Temp_dr_show.Rows(intCount_1)("Tag") = "N"
                                Else
                                    dtCurrent = IIf(IsDBNull(oDtable.Rows(intCount_1)!att_punchrecdate), 0, oDtable.Rows(intCount_1)!att_punchrecdate)
                                    tag = Temp_dr_show.Rows(intCount_1)!Tag
                                    ' time_value is the window in minutes. A later punch by the
                                    ' same employee closer than this to a kept punch counts as a
                                    ' duplicate.
                                    intTotalMin = oDtable.Rows(intCount_1)!time_value

                                    intCount_2 = 0
                                    ' Only punches still tagged 'N' act as anchors, so a punch
                                    ' already marked 'D' cannot knock out further punches. With a
                                    ' 5-minute window and punches at 09:00, 09:03 and 09:07, the
                                    ' 09:03 punch is marked D (3 < 5). The 09:07 punch is 7
                                    ' minutes after 09:00 and is kept, and it then anchors its own
                                    ' scan.
                                    If tag = "N" Then
                                        ' The scan runs forward over all of this employee's later
                                        ' rows, not just the same day. Rows are sorted by time, so
                                        ' the differences only grow.
                                        For intCount_2 = intCount_1 To oDtable.Rows.Count - 1
                                            If intEmp_Id = oDtable.Rows(intCount_2)!Emp_id Then
                                                inTime = oDtable.Rows(intCount_2)!att_punchrecdate
                                                punchingdatediff = DateDiff(DateInterval.Minute, dtCurrent, inTime)
                                                ' The scan's own first row is skipped. DateDiff
                                                ' counts minute boundaries, so a punch in the same
                                                ' clock minute gives 0 and is marked D.
                                                If intCount_2 <> intCount_1 Then
                                                    If punchingdatediff < intTotalMin Then
                                                        Temp_dr_show.Rows(intCount_2)("Tag") = "D"
                                                    End If
                                                End If
                                            End If
                                        Next
                                    End If
                                End If
                            End If
                        Next
                    Next

                    ' Only kept punches pass the view filter. The helper columns are removed next
                    ' so the rows fit the work table created below.
                    Temp_dr_show.DefaultView.RowFilter = "Tag='N'"
                    strEmpPunchTblA = Create_RandomTableName() & "_emppunchdtlA"
                    Temp_dr_show.Columns.Remove("tag")
                    Temp_dr_show.Columns.Remove("time_value")
                    Temp_dr_show.Columns.Remove("row")
                    'Change
                    MyCmd.CommandText = "SELECT T1.punch_month,T1.Emp_id,T1.Card_Number ,format(T1.Att_PunchDownDate,'yyyy/MM/dd') as Att_PunchDownDate ,   T1.att_punchrecdate,T1.Dev_Id,T1.Dev_Location,T1.Dev_Direction,T1.Punch_RawDate,T1.Dev_Verify,T1.Punch_Tag,T1.Aprved_Tag,T1.Apl_userid,T1.comp_id,T1.remarks,cdate(format(T1.att_punchrecdate,'yyyy/MM/dd')) as Indate,0 as shift_id into " & strEmpPunchTblA & " FROM  tran_deviceattrec T1  where 1=2"
                    MyCmd.ExecuteNonQuery()
                    ' The filtered view is materialised with ToTable, so only 'N' rows are written
                    ' into the empty table.
                    BlukInsert_Table(MyCn, MyCmd, Temp_dr_show.DefaultView.ToTable, strEmpPunchTblA, "ACCESS", "")

                    'Find shift schedule
                    strShiftSchedule = Create_RandomTableName() & "_emp_shift_schedule"
                    ' Builds one window per scheduled night shift ('N') in the range. The window
                    ' opens at the shift start minus the rule 17 hours and closes on the next day
                    ' at the shift end plus the rule 18 hours. For a 22:00–06:00 shift on 10-Mar
                    ' with 2 and 3 hours, the window runs from 10-Mar 20:00 to 11-Mar 09:00.
                    MyCmd.CommandText = "select a.employee_id,a.curr_shift_id,dateadd('h',-d.time_value,format([a.month_date],'short Date') &' '& format([b.shift_start],'Short Time'))  as InTime, dateadd('h',e.time_value,iif(b.shift_status='N',dateadd('d',1,a.month_date), a.month_date) &' '& format(b.shift_end,'Short Time') )  as outTime into " & strShiftSchedule & "  from ((((emp_shift_schedule a inner join shift_master b on (a.curr_shift_id=b.id and b.shift_status='N')) inner join employees c on c.employee_id=a.employee_id) inner join category_master_tra d on (d.id=c.category_id and d.rule_id =17)) inner join category_master_tra e on (e.id=c.category_id and e.rule_id =18)) where cdate(a.month_date) between cdate(@dt_Start)  and cdate(@dt_End) and a.employee_id in (select * from " & strEmpId & ")"
                    MyCmd.ExecuteNonQuery()

                    ' A punch inside a scheduled night window takes that shift, and its Indate is
                    ' reset to the window's start date. An 02:00 punch on 11-Mar is therefore
                    ' counted on 10-Mar.
                    MyCmd.CommandText = "UPDATE  " & strEmpPunchTblA & " INNER JOIN  " & strShiftSchedule & "   ON( [" & strEmpPunchTblA & "].[emp_id] = [" & strShiftSchedule & "].[employee_id]  and  cdate([" & strEmpPunchTblA & "].[att_punchrecdate]) between [" & strShiftSchedule & "].[intime] and [" & strShiftSchedule & "].[outtime] ) SET [" & strEmpPunchTblA & "].[shift_id]  = [" & strShiftSchedule & "].[curr_shift_id] ,[" & strEmpPunchTblA & "].[indate]= cdate(format([" & strShiftSchedule & "].[intime ],'yyyy/MM/dd')) "
                    MyCmd.ExecuteNonQuery()
                    ' Day shifts ('D') are matched by date only. This runs after the night
                    ' windows, so it matches on the Indate those may already have moved.
                    MyCmd.CommandText = "UPDATE ((  " & strEmpPunchTblA & " INNER JOIN  emp_shift_schedule   ON( [" & strEmpPunchTblA & "].[emp_id] = [emp_shift_schedule].[employee_id]  and  cdate([" & strEmpPunchTblA & "].[indate]) = [emp_shift_schedule].[month_date]  ) ) inner join shift_master on( [shift_master].[id]= [emp_shift_schedule].[curr_shift_id]  and [shift_master].[shift_status]='D' )) SET [" & strEmpPunchTblA & "].[shift_id]  =[emp_shift_schedule].[curr_shift_id]"
                    MyCmd.ExecuteNonQuery()

                    strShiftDayTbl = Create_RandomTableName() & "_ShiftDays"
                    ' Single-column table that receives one date row per day between dt_Start and
                    ' dt_End from Month_Calender, for the default-shift windows below.
                    MyCmd.CommandText = "create table  " & strShiftDayTbl & "([Days] datetime) "
                    MyCmd.ExecuteNonQuery()

                    Month_Calender(MyCn, MyCmd, dt_Start, dt_End, strShiftDayTbl, "Days", "Y")

                    strShiftByShiftMaster = Create_RandomTableName() & "_default_Shift"
                    ' Fallback night windows from each employee's default shift, crossed with
                    ' every listed day, widened by the rule 17 hours before the start and the
                    ' rule 18 hours after the end.
                    MyCmd.CommandText = "select * into " & strShiftByShiftMaster & "  from (select dateadd('h',-D.time_value,format([a.days],'short Date') &' '& format([D.shift_start],'Short Time'))  as InTime, dateadd('h',D.time_valueN,iif(D.shift_status='N',dateadd('d',1,a.days), a.days) &' '& format(D.shift_end,'Short Time') )  as outTime,D.employee_id,D.shift_id  from (select  d.time_value as time_value,e.time_value as time_valueN,c.shift_start as shift_start,c.shift_end,c.shift_status,b.employee_id,b.shift_id  from ((( employees b inner join shift_master c on (b.shift_id=c.id and c.shift_status='N')) inner join  category_master_tra d on (d.id=b.category_id and d.rule_id =17))  inner join category_master_tra e on (e.id=b.category_id and e.rule_id =18)) where b.employee_id in (select * from " & strEmpId & ") ) as D," & strShiftDayTbl & "  a order by  D.employee_id,a.days ) as res"
                    MyCmd.ExecuteNonQuery()


                    ' The default night shift is used only for punches that still have shift_id 0
                    ' or null after the schedule passes.
                    MyCmd.CommandText = "update  " & strEmpPunchTblA & "  inner join " & strShiftByShiftMaster & "  on ([" & strShiftByShiftMaster & "].[employee_id]=[" & strEmpPunchTblA & "].[emp_id] and ( [" & strEmpPunchTblA & "].[shift_id]=0 or [" & strEmpPunchTblA & "].[shift_id] is null ) and [" & strEmpPunchTblA & "].[att_punchrecdate] between cdate([" & strShiftByShiftMaster & "].[intime]) and cdate([" & strShiftByShiftMaster & "].[outtime]) )  set [" & strEmpPunchTblA & "].[shift_id]=[" & strShiftByShiftMaster & "].[shift_id] ,[" & strEmpPunchTblA & "].[indate]=format([" & strShiftByShiftMaster & "].[Intime],'Short Date') "
                    MyCmd.ExecuteNonQuery()

                    ' Applies the employee's default day shift when emp_shift_schedule has no row
                    ' for that employee on the punch's Indate.
                    MyCmd.CommandText = "update (( " & strEmpPunchTblA & "  inner join employees on ([employees].[employee_id]=[" & strEmpPunchTblA & "].[emp_id] and [" & strEmpPunchTblA & "].[shift_id]=0 or [" & strEmpPunchTblA & "].[shift_id] is null ))  inner join shift_master on ([shift_master].[id]=[employees].[shift_id] and [shift_master].[shift_status]='D'))  set [" & strEmpPunchTblA & "].[shift_id]=[employees].[shift_id] where (select count(curr_shift_id) from emp_shift_schedule where employee_id=[" & strEmpPunchTblA & "].[emp_id]  and    cdate([emp_shift_schedule].[month_date])=cdate([" & strEmpPunchTblA & "].[indate]))=0  "
                    MyCmd.ExecuteNonQuery()

                    ' When the scheduled shift id for the day is 1001 or 1002, the employee's
                    ' default shift from employees is written instead.
                    MyCmd.CommandText = "update ((" & strEmpPunchTblA & "  inner join employees on ([employees].[employee_id]=[" & strEmpPunchTblA & "].[emp_id] and [" & strEmpPunchTblA & "].[shift_id]=0 or [" & strEmpPunchTblA & "].[shift_id] is null ))  inner join emp_shift_schedule on ([emp_shift_schedule].[employee_id]=[" & strEmpPunchTblA & "].[emp_id] and cdate([" & strEmpPunchTblA & "].[indate])=cdate([emp_shift_schedule].[month_date]) and [emp_shift_schedule].[curr_shift_id] in (1001,1002)))  set  [" & strEmpPunchTblA & "].[shift_id]=[employees].[shift_id] "
                    MyCmd.ExecuteNonQuery()

                    strEmpPunchTbl = Create_RandomTableName() & "_emppunchdtl"
                    ' Punches left without a shift (shift_id 0) are dropped here. row_order is
                    ' added as a placeholder, numbered in memory below.
                    MyCmd.CommandText = "select *,0 as row_order into " & strEmpPunchTbl & " from " & strEmpPunchTblA & " where shift_id>0  "
                    MyCmd.ExecuteNonQuery()

                    ' For each employee and day with an odd punch count, one extra 'Manual' row is
                    ' added, built from the group's maximum values. The count becomes even so
                    ' every In has an Out. For punches at 09:00, 13:00 and 18:00, an extra 18:00
                    ' row is added, and the last pair becomes 18:00–18:00.
                    MyCmd.CommandText = "insert into  " & strEmpPunchTbl & "  (emp_id,punch_month,Indate,Att_punchrecdate,Dev_id,Punch_RawDate,punch_tag,Aprved_tag,card_number,comp_id,dev_location,apl_userid,Att_Punchdowndate,dev_direction,dev_verify,shift_id,remarks,row_order) select distinct a.Emp_id,max(a.punch_month) as punch_month ,a.Indate, max(a.att_punchrecdate) as att_punchrecdate ,max(a.Dev_id) as Dev_id,max(a.Punch_RawDate) as Punch_RawDate,'Manual' as punch_tag,'A' as Aprved_Tag,max(a.card_number) as card_number,0 as comp_id,max(a.dev_location) as dev_location,max(a.apl_userid) as apl_userid ,max(a.att_punchdowndate) as att_punchdowndate ,max(a.dev_direction) as dev_direction ,max(a.dev_verify) as Dev_verify,max(shift_id) as shift_id,'' as remarks,0 as row_order from  " & strEmpPunchTbl & "  a GROUP BY  a.Indate,a.emp_id having COUNT(a.Indate) mod 2=1 ORDER BY max(a.att_punchrecdate) "
                    MyCmd.ExecuteNonQuery()
                    ' Restores comp_id on every row from the employee record, including the padded
                    ' rows inserted with 0.
                    MyCmd.CommandText = "update " & strEmpPunchTbl & " inner join employees on [employees].[employee_id]=[" & strEmpPunchTbl & "].[emp_id] set [" & strEmpPunchTbl & "].[comp_id] =[employees].[comp_id]"
                    MyCmd.ExecuteNonQuery()

                    ' Rows come back sorted by employee and time so the loop below can number them
                    ' in sequence.
                    MyCmd.CommandText = "select * from " & strEmpPunchTbl & " order by emp_id, att_punchrecdate"

                    InitializeDataAdapter(MyCmd, "ACCESS")
                    p_dt = New DataTable
                    AccessDataAdapter.Fill(p_dt)

                    intCount_1 = 0

                    '+++++++++++++++
                    For intRow = 0 To p_dt.Rows.Count - 1

                        ' row_order counts 1, 2, 3, … per employee across all days and restarts at
                        ' 1 on the next employee. For three rows of one employee followed by
                        ' another, the values are 1, 2, 3 and then 1. A row is compared with the
                        ' next row to spot the last one of an employee.
                        intEmp_Id = p_dt.Rows(intRow)!emp_id

                        ' The final row has no next row to compare, so it takes the running count
                        ' plus one.
                        If intRow = p_dt.Rows.Count - 1 Then
                            p_dt.Rows(intRow)!row_order = intCount_1 + 1
                        ElseIf intEmp_Id = p_dt.Rows(intRow + 1)!emp_id Then
                            intCount_1 = intCount_1 + 1
                            p_dt.Rows(intRow)!row_order = intCount_1
                        Else
                            p_dt.Rows(intRow)!row_order = intCount_1 + 1
                            intCount_1 = 0
                        End If

                    Next

                    ' Writes the numbered rows back through BlukInsert_Table, so row_order is
                    ' stored for the SQL steps that follow.
                    BlukInsert_Table(MyCn, MyCmd, p_dt, strEmpPunchTbl, "ACCESS", "")

                    Dim strpunchrec As String
                    Dim strPunchData As String
                    strpunchrec = Create_RandomTableName() & "_punchrec" ' Temp table for all punch data

                    ' sno is a punch's position within its employee's day: the count of same-day
                    ' rows with row_order up to its own. The inner join keeps only rows whose
                    ' shift_id exists in shift_master.
                    MyCmd.CommandText = "select *, (select count(*) from  " & strEmpPunchTbl & " s where cdate(s.indate)=cdate(BB.indate) and row_order<=a.row_order and emp_id=a.emp_id   ) as sno into " & strpunchrec & "  from (select a.*,'' as punch_status from  " & strEmpPunchTbl & " a inner join shift_master b on a.shift_id=b.id) as BB  order by a.emp_id,a.row_order,a.att_punchrecdate"
                    MyCmd.ExecuteNonQuery()
                    ' In or Out is set from the parity of the employee-wide row_order, not of sno.
                    ' Odd numbers are 'I' and even numbers are 'O'.
                    MyCmd.CommandText = "update " & strpunchrec & " set punch_status=iif(row_order mod 2=1 ,'I' , 'O' ) "
                    MyCmd.ExecuteNonQuery()
                    ' Rows without an attendance date cannot be paired by day and are removed.
                    MyCmd.CommandText = "delete from " & strpunchrec & " where indate is null"
                    MyCmd.ExecuteNonQuery()

                    strPunchData = Create_RandomTableName() & "_punch_data" ' Temp table for all punch data

                    'out time changed 28-04-2012
                    MyCmd.CommandText = "select distinct  a.emp_id,a.punch_month,a.indate,a.att_punchrecdate as  enter_time,iif(isnull(c.att_punchrecdate),a.att_punchrecdate,c.att_punchrecdate) as  out_time,a.dev_id,a.punch_tag,a.aprved_tag,a.card_number,a.comp_id,a.dev_location,a.apl_userid,a.att_punchdowndate,a.dev_direction,a.dev_verify,a.punch_rawdate,a.sno,a.row_order,a.shift_id,a.remarks into  " & strPunchData & " from (( " & strpunchrec & " a inner join  " & strpunchrec & " b on (a.emp_id=b.emp_id and a.indate=b.indate and a.punch_status='I' and a.sno=b.sno)) left  join  " & strpunchrec & " c on (a.emp_id=c.emp_id and a.indate=c.indate and c.punch_status='O' and c.sno=(a.sno+1)))  order by a.emp_id,a.indate "
                    ' Each 'I' punch is joined to the 'O' punch of the same employee and day whose
                    ' sno is one higher. Its time becomes out_time, so sno 1 at 09:00 and sno 2 at
                    ' 13:00 give a 09:00–13:00 pair. With no such Out punch, out_time equals the
                    ' enter time and the pair lasts 0 minutes.
                    MyCmd.ExecuteNonQuery()

                    'added a new field tot_min
                    'emppunch table is created only one time with the subsequent filters
                    'As work status will decide the emplyoee's day status according to the total min logic this table is created 
                    'Following are the filter done on emppunch table.
                    strEmpPunch = Create_RandomTableName() & "_emppunch"

                    ' Total_Minute is the pair length in minutes. The status columns are filled
                    ' with fixed starting values, and employee group ids are attached.
                    MyCmd.CommandText = "select distinct a.*,DATEDIFF('n',a.enter_time,a.out_time) as Total_Minute,1005 as I_half,1005 as II_half,1005 as Work_status, DATEDIFF('n',a.enter_time,a.out_time) as Total_Min,b.shift_groupid,b.holiday_group,b.leave_group,1005 as work_id,'Full Day' as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute into " & strEmpPunch & "  from " & strPunchData & " a inner join  employees b on a.emp_id=b.employee_id  order by a.emp_id,enter_time "

                    MyCmd.ExecuteNonQuery()

                    'Remove the punches which are already punched in previous month
                    MyCmd.Parameters("@dt_End").Value = dt_End.AddDays(-1)
                    ' @dt_End now holds the real end date at 23:59:59, used by the range trim
                    ' below. Pairs ending before they start are deleted.
                    MyCmd.CommandText = "delete from " & strEmpPunch & " where total_minute<0 "
                    MyCmd.ExecuteNonQuery()

                    'remove punch for work status 1007
                    MyCmd.CommandText = "update " & strEmpPunch & " set total_minute=0 where work_status=1007  "
                    MyCmd.ExecuteNonQuery()

                    'Set the proper total minute
                    MyCmd.CommandText = "update " & strEmpPunch & " set  total_min=datediff('n',enter_time,out_time)"
                    ' Total_Min is recomputed from the pair times, and Total_Minute keeps the
                    ' value from creation.
                    MyCmd.ExecuteNonQuery()

                    'also remove those data from punchrec table
                    MyCmd.CommandText = "delete from " & strpunchrec & " where  cdate(indate)< cdate(@dt_Start) or cdate(indate)> cdate(@dt_End) "
                    ' Trims the paired punches back to the requested dates. This removes the extra
                    ' day fetched at the start, once night punches from it have been assigned.
                    MyCmd.ExecuteNonQuery()

                    'shift_id which is zero, is not present in shift_master table , so inner join 
                    'is needed to be done with shift_master table, in order to have only those employees as a result whose shift
                    'is attached in the Attendance for some particular day
                    strAllPunchTbl = Create_RandomTableName() & "_All_Punch"
                    strAllPunchTblA = Create_RandomTableName() & "_All_Punch_A"

                    ' The three report types share one column layout. They differ only in whether
                    ' the zero-minute pairs in strEmpPunch filter the rows.
                    If intRepType = 1 Then
                        ' Type 1 keeps only punches whose employee has a zero-length pair (an
                        ' unmatched punch) on the same attendance date.
                        MyCmd.CommandText = "select distinct a.employee_code as [employee_code], a.card_no as  [card_no], trim(a.employee_fname) &' '& trim(iif(isnull(a.employee_lname),'',a.employee_lname)) as [employee_name],f.name as [Branch], g.name as [Department], h.name as [Designation],iif(isnull(a.machine_no),'',a.machine_no) as [machine_no],a.employee_id,i.company_nm as [company_nm],b.att_punchrecdate as att_punchrecdate,d.indate as indate,b.dev_id as dev_id,Switch(iif(isnull(b.punch_tag),0,b.punch_tag)='Device',1,True,0) as punch_tag  ,0 as row_order into " & strAllPunchTblA & " from ((((((((employees a inner join branch_master f on a.branch_id=f.id) inner join emp_common_master g on (a.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (a.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on (a.comp_id=i.id))  inner join " & strEmpPunchTblA & " b on (a.employee_id=b.emp_id and ((cdate(a.left_date)=cdate('01/01/1900') or  (cdate(a.left_date) >= DateSerial(Year(cdate(@dt_Start)), Month(cdate(@dt_Start)), 1))) and  (a.join_date<=DateSerial(Year(cdate(@dt_End)), Month(cdate(@dt_End)) + 1, 0))))) inner join " & strEmpPunch & " c on (b.emp_id=c.emp_id and c.total_minute=0)) inner join " & strpunchrec & " d on (a.employee_id=d.emp_id)) inner join shift_master e on (d.shift_id=e.id and cdate(d.indate) between cdate(@dt_Start) and cdate(@dt_End))) where b.att_punchrecdate=d.att_punchrecdate and c.indate=d.indate"

                    ElseIf intRepType = 0 Then
                        ' Type 0 returns every paired punch in range, with no condition on pair
                        ' length. In all three types, the employee must have a left_date of
                        ' 01/01/1900 or one on or after the first day of the start month, and a
                        ' join_date no later than the last day of the end month. Day 0 of the
                        ' following month is the last day of the month, so an end of 15-Mar gives
                        ' 31-Mar.
                        MyCmd.CommandText = "select distinct a.employee_code as [employee_code], a.card_no as  [card_no], trim(a.employee_fname) &' '& trim(iif(isnull(a.employee_lname),'',a.employee_lname)) as [employee_name],f.name as [Branch], g.name as [Department], h.name as [Designation],iif(isnull(a.machine_no),'',a.machine_no) as [machine_no],a.employee_id,i.company_nm as [company_nm],b.att_punchrecdate as att_punchrecdate,d.indate as indate,b.dev_id as dev_id,Switch(iif(isnull(b.punch_tag),0,b.punch_tag)='Device',1,True,0) as punch_tag  ,0 as row_order into " & strAllPunchTblA & "  from (((((((employees a inner join branch_master f on a.branch_id=f.id) inner join emp_common_master g on (a.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (a.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on (a.comp_id=i.id))  inner join " & strEmpPunchTblA & "  b on (a.employee_id=b.emp_id and ((cdate(a.left_date)=cdate('01/01/1900') or  (cdate(a.left_date) >= DateSerial(Year(cdate(@dt_Start)), Month(cdate(@dt_Start)), 1))) and  (a.join_date<=DateSerial(Year(cdate(@dt_End)), Month(cdate(@dt_End)) + 1, 0))))) inner join " & strpunchrec & " d on (a.employee_id=d.emp_id)) inner join shift_master e on (d.shift_id=e.id and cdate(d.indate) between cdate(@dt_Start) and cdate(@dt_End))) where b.att_punchrecdate=d.att_punchrecdate"
                    ElseIf intRepType = 2 Then

                        ' Type 2 first deletes every pair on any employee-day that has a
                        ' zero-minute pair, so only fully paired days remain for the join below.
                        MyCmd.CommandText = "delete from " & strEmpPunch & " as a where indate in (select indate from " & strEmpPunch & " where emp_id=a.emp_id and indate=a.indate and total_minute=0)"
                        MyCmd.ExecuteNonQuery()

                        ' Raw punches (b) are linked to paired records (d) by equal punch time.
                        ' Switch maps a punch_tag of 'Device' to 1 and anything else to 0.
                        MyCmd.CommandText = "select distinct a.employee_code as [employee_code], a.card_no as  [card_no], trim(a.employee_fname) &' '& trim(iif(isnull(a.employee_lname),'',a.employee_lname)) as [employee_name],f.name as [Branch], g.name as [Department], h.name as [Designation],iif(isnull(a.machine_no),'',a.machine_no) as [machine_no],a.employee_id,i.company_nm as [company_nm],b.att_punchrecdate as att_punchrecdate,d.indate as indate,b.dev_id as dev_id,Switch(iif(isnull(b.punch_tag),0,b.punch_tag)='Device',1,True,0) as punch_tag  ,0 as row_order into " & strAllPunchTblA & "  from ((((((((employees a inner join branch_master f on a.branch_id=f.id) inner join emp_common_master g on (a.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (a.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on (a.comp_id=i.id))  inner join " & strEmpPunchTblA & "  b on (a.employee_id=b.emp_id and ((cdate(a.left_date)=cdate('01/01/1900') or  (cdate(a.left_date) >= DateSerial(Year(cdate(@dt_Start)), Month(cdate(@dt_Start)), 1))) and  (a.join_date<=DateSerial(Year(cdate(@dt_End)), Month(cdate(@dt_End)) + 1, 0))))) inner join " & strEmpPunch & "  c on (b.emp_id=c.emp_id)) inner join " & strpunchrec & " d on (a.employee_id=d.emp_id)) inner join shift_master e on (d.shift_id=e.id and cdate(d.indate) between cdate(@dt_Start) and cdate(@dt_End))) where b.att_punchrecdate=d.att_punchrecdate and c.indate=d.indate"
                    End If
                    ' Runs whichever report query was chosen above.
                    MyCmd.ExecuteNonQuery()


                    ' Sorting by employee, date and time gives the order the numbering loop relies
                    ' on.
                    MyCmd.CommandText = "select * from " & strAllPunchTblA & "   order by employee_id,indate,att_punchrecdate"

                    'Added for Task Number 37571
                    Dim o_dt As DataTable
                    o_dt = New DataTable

                    InitializeDataAdapter(MyCmd, "ACCESS")
                    AccessDataAdapter.Fill(o_dt)

                    intCount_1 = 0

                    '+++++++++++++++
                    For intRow = 0 To o_dt.Rows.Count - 1

                        ' The same per-employee running numbering as for p_dt, this time over the
                        ' report rows.
                        intEmp_Id = o_dt.Rows(intRow)!employee_id

                        If intRow = o_dt.Rows.Count - 1 Then
                            o_dt.Rows(intRow)!row_order = intCount_1 + 1
                        ElseIf intEmp_Id = o_dt.Rows(intRow + 1)!employee_id Then
                            intCount_1 = intCount_1 + 1
                            o_dt.Rows(intRow)!row_order = intCount_1
                        Else
                            o_dt.Rows(intRow)!row_order = intCount_1 + 1
                            intCount_1 = 0
                        End If

                    Next

                    ' Stores the new row_order values so the SQL below can count positions within
                    ' each day.
                    BlukInsert_Table(MyCn, MyCmd, o_dt, strAllPunchTblA, "ACCESS", "")


                    strAllPunchTblb = Create_RandomTableName() & "_All_Punch_B"

                    ' Sr_No is the punch's position within its employee's day, counted over
                    ' row_order.
                    MyCmd.CommandText = "select *, (select count(*) from  " & strAllPunchTblA & " s where cdate(s.indate)=cdate(BB.indate) and row_order<=a.row_order and employee_id=a.employee_id) as Sr_No into " & strAllPunchTblb & " from (select a.*,'' as InOut from  " & strAllPunchTblA & " a) as BB  order by a.employee_id,a.row_order"

                    MyCmd.ExecuteNonQuery()
                    ' Here In and Out follow the parity of the per-day Sr_No, so each day starts
                    ' with 'In'.
                    MyCmd.CommandText = "update " & strAllPunchTblb & " set InOut=iif(Sr_No mod 2=1 ,'In' , 'Out' ) "
                    MyCmd.ExecuteNonQuery()
                    'Sr_No column is added
                    MyCmd.CommandText = "select employee_code as [Employee Code], card_no as [Card No], employee_name as [Employee Name], Branch, Department, Designation, machine_no as [Machine No],employee_id,company_nm as  [Company Name], att_punchrecdate,cdate(indate) as Punch_Date,dev_id,punch_tag,Sr_No,InOut into " & strAllPunchTbl & " from " & strAllPunchTblb & ""
                    MyCmd.ExecuteNonQuery()

                    ' The four branches cover device code and punch tag, each given or blank. Val
                    ' turns the tag text into the 1 or 0 produced by the Switch above. The device
                    ' code has its quotes doubled before it is placed in the SQL.
                    If strDevice_Code.Trim.Length > 0 And strPunchTag.Trim.Length > 0 Then
                        ' Row_num left-pads numeric employee codes with zeros to 49 characters so
                        ' they sort by value as text. '42' becomes 47 zeros followed by 42.
                        ' Non-numeric codes sort as trimmed text.
                        MyCmd.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & strAllPunchTbl & " where employee_id > 0  and dev_id = '" & strDevice_Code.Replace("'", "''") & "' and punch_tag=" & Val(strPunchTag) & " order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])),att_punchrecdate"
                    ElseIf strDevice_Code.Trim.Length = 0 And strPunchTag.Trim.Length > 0 Then
                        MyCmd.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & strAllPunchTbl & " where employee_id > 0  and punch_tag=" & Val(strPunchTag) & " order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])),att_punchrecdate"
                    ElseIf strDevice_Code.Trim.Length > 0 And strPunchTag.Trim.Length = 0 Then
                        MyCmd.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & strAllPunchTbl & " where employee_id > 0  and dev_id = '" & strDevice_Code.Replace("'", "''") & "' order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])),att_punchrecdate"
                    Else
                        MyCmd.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & strAllPunchTbl & " where employee_id > 0  order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])),att_punchrecdate"
                    End If
                    InitializeDataAdapter(MyCmd, "ACCESS")
                    ' The rows are copied into MyDs before the rollback in Finally, so they stay
                    ' available after the transaction is undone.
                    AccessDataAdapter.Fill(MyDs, "Present_Absent")
                Catch oErr As Exception
                    ' Errors are reported to the user and not rethrown, so the function still
                    ' returns MyDs.
                    MsgBox(oErr.Message)
                Finally
                    ' Runs on success and on failure alike, so nothing written inside the
                    ' transaction is committed.
                    If MyTrans IsNot Nothing Then MyTrans.Rollback()
                    ' The employee-list table named by strEmpId is passed to Drop_Table on every
                    ' exit from the inner block, after the rollback.
                    Drop_Table(connectionString, strEmpId)
                End Try
            End Using
        Catch ex As Exception
            ' Catches failures outside the inner block, such as errors from opening the
            ' connection, and still falls through to return MyDs.
            MsgBox(ex.Message)
        End Try
        Return MyDs
    End Function
End Module
