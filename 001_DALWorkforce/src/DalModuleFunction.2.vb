' Builds one employee's paired in/out attendance rows for a date range from raw device punches,
' and copies a month of allowance and working records into the master tables.
' EMPPUNCHDTL_Attendance reads punches into a DataTable, drops near-duplicates in memory, and
' bulk-inserts the survivors into a scratch Access table. It then attaches shifts through a chain
' of SELECT INTO and UPDATE statements on more scratch tables and pairs the punches into enter and
' out times. Each function runs its statements on one connection inside one transaction. Errors
' are shown in a message box and not rethrown.
Imports System.Data.OleDb
Imports System.DBNull
Partial Module DalModuleFunction

    ''' <summary>
    ''' Returns a DataSet holding an "Attendance_info" table with one row per in/out pair. Each row
    ''' carries the pair's minutes and fixed placeholder status columns. The order of the statements
    ''' matters: scheduled shifts are assigned before default shifts, and default shifts only fill
    ''' punches still at shift_id 0 or null.
    ''' </summary>
    Public Function EMPPUNCHDTL_Attendance(ByVal connectionString As String, ByVal strEmpId As String, ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal intRepType As Integer = 0, Optional ByVal strDbType As String = "ACCESS") As Data.DataSet

        Dim Ds As Data.DataSet = Nothing
        Try
            Ds = New DataSet

            Using Con As New OleDbConnection(connectionString)
                Dim cmd As New OleDbCommand

                Dim dt As New DataTable
                Dim dt2 As New DataTable
                Dim row_no As Integer
                Dim diff_min As Integer
                Dim m As Integer
                Dim n As Integer
                Dim scnt As Integer
                Dim item As Integer
                Dim grp As String
                Dim emp_id As Integer
                Dim mnth As Integer
                Dim yr As Integer
                Dim indate As DateTime
                Dim in_time As DateTime
                Dim str As String = ""
                Dim in_time1, out_time1, tag1, punch_month, tag, tmp_Table_Name, DayTable As String
                Dim in_date2 As DateTime
                Dim TMpAttTableName As String
                Dim TMpEMployeeShiftTableName As String
                Dim TMpEMployeeShiftTableName1 As String
                Dim Empshiftday As String
                Dim DbTransaction As OleDbTransaction = Nothing
                emp_id = Val(strEmpId)
                mnth = dt_Start.Month
                yr = dt_Start.Year
                Try
                    Con.Open()
                    DbTransaction = Con.BeginTransaction
                    cmd.Connection = Con
                    cmd.Transaction = DbTransaction

                    dt_End = DateAdd(DateInterval.Day, 1, dt_End)
                    ' The inner join to category_master_tra with rule_id 1 supplies time_value,
                    ' the duplicate window in minutes. An employee with no such category row gets
                    ' no punches at all. Indate is the punch's calendar date with no time part.
                    cmd.CommandText = "SELECT T1.punch_month,T1.Emp_id,T1.Card_Number ,format(T1.Att_PunchDownDate,'yyyy/MM/dd') as Att_PunchDownDate ,   T1.att_punchrecdate,T1.Dev_Id,T1.Dev_Location,T1.Dev_Direction,T1.Punch_RawDate,T1.Dev_Verify,T1.Punch_Tag,T1.Aprved_Tag,T1.Apl_userid,T1.comp_id,T1.remarks,(select count(*) from tran_deviceattrec  where emp_id=T1.emp_id and att_punchrecdate<T1.att_punchrecdate ) as row,e.time_value,'N' as tag,cdate(format(T1.att_punchrecdate,'yyyy/MM/dd')) as Indate,0 as shift_id  FROM  ((tran_deviceattrec T1 inner join employees d on T1.emp_id=d.employee_id ) inner join category_master_tra e on (e.id=d.category_id and  e.rule_id=1))    where T1.emp_id =" & emp_id & " and cdate(T1.att_punchrecdate) between cdate('" & dt_Start & "')  and   cdate('" & dt_End & "')  order by T1.emp_id,T1.att_punchrecdate"
                    InitializeDataAdapter(cmd, "ACCESS")
                    AccessDataAdapter.Fill(dt)
                    ' dt keeps the original rows and dt2 collects the tags. Both are indexed by
                    ' the same row_no, so their row order must match.
                    dt2 = dt.Copy
                    For row_no = 0 To dt.Rows.Count - 1
                        indate = dt.Rows(row_no)("Indate")

                        ' The filter compares each row's Indate with this row's Indate, so scnt is
                        ' the number of punches on that calendar day.
                        str = String.Format("Convert([Indate],'System.DateTime') = '{0}'", indate)
                        scnt = dt.Compute("count(att_punchrecdate)", "" & str & "")
                        item = 0

                        ' A lone punch on its day is always kept.
                        If scnt = 1 Then
                            dt2.Rows(row_no)("Tag") = "N"
                        Else
                            in_time = IIf(IsDBNull(dt.Rows(row_no)("att_punchrecdate")), 0, dt.Rows(row_no)("att_punchrecdate"))
                            ' The tag is read from dt2, which already holds earlier decisions. A
                            ' punch already dropped as a duplicate therefore never starts a window
                            ' of its own.
                            tag1 = dt2.Rows(row_no)("Tag")

                            item = dt.Rows(row_no)("time_value")

                            m = 0
                            If tag1 = "N" Then
                                ' The scan runs to the end of the table, not only to the end of
                                ' the day. A punch just before midnight can therefore drop one
                                ' just after midnight if it falls within the window.
                                For m = row_no To dt.Rows.Count - 1
                                    in_date2 = dt.Rows(m)("att_punchrecdate")
                                    diff_min = DateDiff(DateInterval.Minute, in_time, in_date2)
                                    ' Later punches within time_value minutes of a kept punch are
                                    ' tagged 'D'. Because rows are sorted by time, diff_min is
                                    ' never negative. The row itself is skipped; a punch in the
                                    ' same minute counts 0 and is tagged. For example,
                                    ' with time_value 5, punches at 08:00, 08:03 and 08:10 drop
                                    ' only 08:03.
                                    If m <> row_no AndAlso diff_min < item Then
                                        dt2.Rows(m)("Tag") = "D"
                                    End If
                                Next

                            End If
                        End If

                    Next
                    dt2.DefaultView.RowFilter = "Tag='N'"
                    tmp_Table_Name = Create_RandomTableName() & "_emppunchdtlA"
                    ' These helper columns are removed so dt2 matches the scratch table created
                    ' next, which lacks them.
                    dt2.Columns.Remove("tag")
                    dt2.Columns.Remove("time_value")
                    dt2.Columns.Remove("row")

                    ' The condition 1=2 makes SELECT INTO create an empty table with the punch
                    ' columns plus Indate and shift_id.
                    cmd.CommandText = "SELECT T1.punch_month,T1.Emp_id,T1.Card_Number ,format(T1.Att_PunchDownDate,'yyyy/MM/dd') as Att_PunchDownDate ,   T1.att_punchrecdate,T1.Dev_Id,T1.Dev_Location,T1.Dev_Direction,T1.Punch_RawDate,T1.Dev_Verify,T1.Punch_Tag,T1.Aprved_Tag,T1.Apl_userid,T1.comp_id,T1.remarks,cdate(format(T1.att_punchrecdate,'yyyy/MM/dd')) as Indate,0 as shift_id into " & tmp_Table_Name & " FROM  tran_deviceattrec T1  where 1=2"
                    cmd.ExecuteNonQuery()
                    BlukInsert_Table(Con, cmd, dt2.DefaultView.ToTable(), tmp_Table_Name, "ACCESS", "")

                    TMpEMployeeShiftTableName = Create_RandomTableName() & "_emp_shift_schedule"
                    ' Each scheduled night shift becomes a time window. It opens rule-17
                    ' time_value hours before the shift start and closes rule-18 time_value hours
                    ' after the shift end on the following day; the join keeps only 'N' shifts, so
                    ' the iif always adds a day. For example, a 22:00–06:00 shift on the 1st with
                    ' values 2 and 3 gives a window from 20:00 on the 1st to 09:00 on the 2nd.
                    cmd.CommandText = "select a.employee_id,a.curr_shift_id,dateadd('h',-d.time_value,format([a.month_date],'short Date') &' ' & format([b.shift_start],'Short Time'))  as InTime, dateadd('h',e.time_value,iif(b.shift_status='N',dateadd('d',1,a.month_date), a.month_date) &' ' & format(b.shift_end,'Short Time') )  as outTime into " & TMpEMployeeShiftTableName & "  from ((((emp_shift_schedule a inner join shift_master b on (a.curr_shift_id=b.id and b.shift_status='N')) inner join employees c on c.employee_id=a.employee_id) inner join category_master_tra d on (d.id=c.category_id and d.rule_id =17)) inner join category_master_tra e on (e.id=c.category_id and e.rule_id =18)) where cdate(a.month_date) between cdate('" & dt_Start & "') and cdate('" & dt_End & "') and a.employee_id =" & emp_id.ToString & ""
                    cmd.ExecuteNonQuery()
                    ' A punch inside a window takes that shift. Its Indate becomes the window's
                    ' start date, so a 05:55 punch on the 2nd is counted under the 1st.
                    cmd.CommandText = "UPDATE  " & tmp_Table_Name & " INNER JOIN  " & TMpEMployeeShiftTableName & "   ON( [" & tmp_Table_Name & "].[emp_id] = [" & TMpEMployeeShiftTableName & "].[employee_id]  and  cdate([" & tmp_Table_Name & "].[att_punchrecdate]) between [" & TMpEMployeeShiftTableName & "].[intime] and [" & TMpEMployeeShiftTableName & "].[outtime] ) SET [" & tmp_Table_Name & "].[shift_id]  = [" & TMpEMployeeShiftTableName & "].[curr_shift_id] ,[" & tmp_Table_Name & "].[indate]= cdate(format([" & TMpEMployeeShiftTableName & "].[intime ],'yyyy/MM/dd')) "
                    cmd.ExecuteNonQuery()

                    ' Day shifts ('D') match on the date alone, with no time window. This runs
                    ' after the night-shift update, so night punches already carry their moved
                    ' Indate.
                    cmd.CommandText = "UPDATE ((  " & tmp_Table_Name & " INNER JOIN  emp_shift_schedule   ON( [" & tmp_Table_Name & "].[emp_id] = [emp_shift_schedule].[employee_id]  and  cdate([" & tmp_Table_Name & "].[indate]) = [emp_shift_schedule].[month_date]  ) ) inner join shift_master on( [shift_master].[id]= [emp_shift_schedule].[curr_shift_id]  and [shift_master].[shift_status]='D' )) SET [" & tmp_Table_Name & "].[shift_id]  =[emp_shift_schedule].[curr_shift_id]"
                    cmd.ExecuteNonQuery()
                    DayTable = Create_RandomTableName() & "_ShiftDays"
                    cmd.CommandText = "create table " & DayTable & "([Days] datetime) "
                    cmd.ExecuteNonQuery()
                    ' Month_Calender is given the padded range and DayTable's Days column. The
                    ' default-shift query below builds one window per row of that table.
                    Month_Calender(Con, cmd, dt_Start, dt_End, DayTable, "Days", "Y")
                    TMpEMployeeShiftTableName1 = Create_RandomTableName() & "_default_Shift"
                    cmd.CommandText = "select * into " & TMpEMployeeShiftTableName1 & "  from (select dateadd('h',-D.time_value,format([a.days],'short Date') &' ' & format([D.shift_start],'Short Time'))  as InTime, dateadd('h',D.time_valueN,iif(D.shift_status='N',dateadd('d',1,a.days), a.days) &' ' & format(D.shift_end,'Short Time') )  as outTime,D.employee_id,D.shift_id  from (select  d.time_value as time_value,e.time_value as time_valueN,c.shift_start as shift_start,c.shift_end,c.shift_status,b.employee_id,b.shift_id  from ((( employees b inner join shift_master c on (b.shift_id=c.id and c.shift_status='N')) inner join  category_master_tra d on (d.id=b.category_id and d.rule_id =17))  inner join category_master_tra e on (e.id=b.category_id and e.rule_id =18)) where b.employee_id =" & emp_id.ToString & " ) as D," & DayTable & "  a order by  D.employee_id,a.days ) as res"
                    cmd.ExecuteNonQuery()


                    ' Only punches still without a shift are touched, so a scheduled shift always
                    ' wins over the default night shift.
                    cmd.CommandText = "update  " & tmp_Table_Name & "  inner join " & TMpEMployeeShiftTableName1 & "  on ([" & TMpEMployeeShiftTableName1 & "].[employee_id]=[" & tmp_Table_Name & "].[emp_id] and ( [" & tmp_Table_Name & "].[shift_id]=0 or [" & tmp_Table_Name & "].[shift_id] is null ) and [" & tmp_Table_Name & "].[att_punchrecdate] between cdate([" & TMpEMployeeShiftTableName1 & "].[intime]) and cdate([" & TMpEMployeeShiftTableName1 & "].[outtime]) )  set [" & tmp_Table_Name & "].[shift_id]=[" & TMpEMployeeShiftTableName1 & "].[shift_id] ,[" & tmp_Table_Name & "].[indate]=format([" & TMpEMployeeShiftTableName1 & "].[Intime],'Short Date') "
                    cmd.ExecuteNonQuery()
                    ' The default day shift is used only when emp_shift_schedule has no entry at
                    ' all for the punch's Indate.
                    cmd.CommandText = "update (( " & tmp_Table_Name & "  inner join employees on ([employees].[employee_id]=[" & tmp_Table_Name & "].[emp_id] and [" & tmp_Table_Name & "].[shift_id]=0 or [" & tmp_Table_Name & "].[shift_id] is null ))  inner join shift_master on ([shift_master].[id]=[employees].[shift_id] and [shift_master].[shift_status]='D'))  set [" & tmp_Table_Name & "].[shift_id]=[employees].[shift_id] where (select count(curr_shift_id) from emp_shift_schedule where employee_id=[" & tmp_Table_Name & "].[emp_id]  and    cdate([emp_shift_schedule].[month_date])=cdate([" & tmp_Table_Name & "].[indate]))=0  "
                    cmd.ExecuteNonQuery()
                    ' When the schedule entry for that date holds curr_shift_id 1001 or 1002, the
                    ' employee's default shift is used instead.
                    cmd.CommandText = "update ((" & tmp_Table_Name & "  inner join employees on ([employees].[employee_id]=[" & tmp_Table_Name & "].[emp_id] and [" & tmp_Table_Name & "].[shift_id]=0 or [" & tmp_Table_Name & "].[shift_id] is null ))  inner join emp_shift_schedule on ([emp_shift_schedule].[employee_id]=[" & tmp_Table_Name & "].[emp_id] and cdate([" & tmp_Table_Name & "].[indate])=cdate([emp_shift_schedule].[month_date]) and [emp_shift_schedule].[curr_shift_id] in (1001,1002)))  set  [" & tmp_Table_Name & "].[shift_id]=[employees].[shift_id] "
                    cmd.ExecuteNonQuery()

                    Dim table_name As String
                    table_name = Create_RandomTableName() & "_emppunchdtl"
                    ' Punches that never received a shift are left out here, since a null or 0
                    ' shift_id fails shift_id>0.
                    cmd.CommandText = "select *,0 as row_order into " & table_name & " from " & tmp_Table_Name & " where shift_id>0  "
                    cmd.ExecuteNonQuery()
                    ' Every day with an odd number of punches gets one extra 'Manual' row built
                    ' from the maxima of that day's values, which copies the latest time. This
                    ' makes the count even. For example, punches at 08:00, 13:00 and 17:00 become
                    ' four, and pair as 08:00–13:00 and 17:00–17:00.
                    cmd.CommandText = "insert into  " & table_name & "  (emp_id,punch_month,Indate,Att_punchrecdate,Dev_id,Punch_RawDate,punch_tag,Aprved_tag,card_number,comp_id,dev_location,apl_userid,Att_Punchdowndate,dev_direction,dev_verify,shift_id,remarks,row_order) select distinct a.Emp_id,max(a.punch_month) as punch_month ,a.Indate, max(a.att_punchrecdate) as att_punchrecdate ,max(a.Dev_id) as Dev_id,max(a.Punch_RawDate) as Punch_RawDate,'Manual' as punch_tag,'A' as Aprved_Tag,max(a.card_number) as card_number,0 as comp_id,max(a.dev_location) as dev_location,max(a.apl_userid) as apl_userid ,max(a.att_punchdowndate) as att_punchdowndate ,max(a.dev_direction) as dev_direction ,max(a.dev_verify) as Dev_verify,max(shift_id) as shift_id,'' as remarks,0 as row_order from  " & table_name & "  a GROUP BY  a.Indate,a.emp_id having COUNT(a.Indate) mod 2=1 ORDER BY max(a.att_punchrecdate) "
                    cmd.ExecuteNonQuery()
                    ' This replaces the 0 comp_id written on the padded rows, and on all others,
                    ' with the employee's company.
                    cmd.CommandText = "update " & table_name & " inner join employees on [employees].[employee_id]=[" & table_name & "].[emp_id] set [" & table_name & "].[comp_id] =[employees].[comp_id]"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "select * from " & table_name & " order by att_punchrecdate"
                    InitializeDataAdapter(cmd, "ACCESS")
                    dt = New DataTable
                    AccessDataAdapter.Fill(dt)
                    ' row_order numbers the rows 1, 2, 3 and so on in time order across the whole
                    ' range, not per day.
                    For m = 0 To dt.Rows.Count - 1
                        dt.Rows(m)("row_order") = m + 1
                    Next
                    BlukInsert_Table(Con, cmd, dt, table_name, "ACCESS", "")
                    TMpAttTableName = Create_RandomTableName() & "_punchrec"
                    cmd.CommandText = "select *, (select count(*) from  " & table_name & " s where cdate(s.indate)=cdate(BB.indate) and row_order<=a.row_order  ) as sno into " & TMpAttTableName & "  from (select a.*,'' as punch_status from  " & table_name & " a inner join shift_master b on a.shift_id=b.id) as BB  order by a.att_punchrecdate"
                    cmd.ExecuteNonQuery()
                    ' This relies on every day holding an even count after padding. An odd
                    ' row_order then marks an in punch and an even one marks an out punch.
                    cmd.CommandText = "update " & TMpAttTableName & " set punch_status=iif(row_order mod 2=1 ,'I' , 'O' ) "
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "delete from " & TMpAttTableName & " where indate is null"
                    cmd.ExecuteNonQuery()

                    Empshiftday = Create_RandomTableName() & "_punch_data"
                    ' Each 'I' row is joined to the 'O' row of the same Indate whose sno is one
                    ' higher. If there is none, the left join leaves nulls and out_time falls back
                    ' to enter_time, giving zero minutes.
                    cmd.CommandText = "select distinct  a.emp_id,a.punch_month,a.indate,a.att_punchrecdate as  enter_time,iif(isnull(c.att_punchrecdate),a.att_punchrecdate,c.att_punchrecdate) as  out_time,a.dev_id,a.punch_tag,a.aprved_tag,a.card_number,a.comp_id,a.dev_location,a.apl_userid,a.att_punchdowndate,a.dev_direction,a.dev_verify,a.punch_rawdate,a.sno,a.row_order,a.shift_id,a.remarks into  " & Empshiftday & " from (( " & TMpAttTableName & " a inner join  " & TMpAttTableName & " b on (a.indate=b.indate and a.punch_status='I' and a.sno=b.sno)) left  join  " & TMpAttTableName & " c on (a.indate=c.indate and c.punch_status='O' and c.sno=(a.sno+1)))  order by a.emp_id,a.indate "
                    cmd.ExecuteNonQuery()

                    tmp_Table_Name = Create_RandomTableName() & "_emppunch"
                    ' The constant columns (1005, 'Full Day', zeros) give the result the shape the
                    ' attendance report expects. They are not computed here.
                    cmd.CommandText = "select distinct a.*,DATEDIFF('n',a.enter_time,a.out_time) as Total_Minute,1005 as I_half,1005 as II_half,1005 as Work_status, DATEDIFF('n',a.enter_time,a.out_time) as Total_Min,b.shift_groupid,b.holiday_group,b.leave_group,1005 as work_id,'Full Day' as day_status,0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute into " & tmp_Table_Name & "  from " & Empshiftday & " a inner join  employees b on a.emp_id=b.employee_id  order by a.emp_id,enter_time "

                    cmd.ExecuteNonQuery()
                    ' The range is restored to the caller's end date.
                    dt_End = DateAdd(DateInterval.Day, -1, dt_End)
                    ' Pairs whose out time is earlier than their in time are discarded.
                    cmd.CommandText = "delete from " & tmp_Table_Name & " where total_minute<0 "
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "update " & tmp_Table_Name & " set total_minute=0 where work_status=1007  "
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "update " & tmp_Table_Name & " set  total_min=datediff('n',enter_time,out_time)"
                    cmd.ExecuteNonQuery()
                    ' Rows are filtered by their attributed Indate, not by punch time.
                    ' Next-morning punches that a night shift moved back into the range survive,
                    ' and the rest of the extra day is removed.
                    cmd.CommandText = "delete from " & tmp_Table_Name & " where  cdate(indate)< '" & dt_Start & "' or cdate(indate)>'" & dt_End & "' "
                    cmd.ExecuteNonQuery()
                    ' punch_rawdate is returned under the name Att_PunchRecDate. The fixed values
                    ' 'N', 0 and 'NO' fill columns that this query does not compute.
                    cmd.CommandText = "select distinct punch_month,emp_id,card_number as card_no, enter_time,  out_time, total_min,att_punchdowndate,punch_rawdate as Att_PunchRecDate,dev_id ,dev_location,dev_direction, punch_rawdate,dev_verify,punch_tag,aprved_tag, " & _
                                      "apl_userid,comp_id,I_half,II_half,total_minute ,work_status,'N' as continu_work,shift_groupid, shift_id, 0 as break_minute, ot_minute, shift_late_minute,shift_early_dep_minute as early_dep_minute,'NO' as apply_short_leave,remarks,sno,row_order,holiday_group,leave_group,work_id,day_status from " & tmp_Table_Name & ""
                    InitializeDataAdapter(cmd, "ACCESS")
                    AccessDataAdapter.Fill(Ds, "Attendance_info")

                    ' The transaction is rolled back after the fill, so nothing written during the
                    ' run is committed. The DataSet already holds the result.
                    DbTransaction.Rollback()
                Catch ex As Exception
                    ' On failure the error is only shown. The caller still gets the DataSet, which
                    ' may lack the Attendance_info table.
                    If DbTransaction IsNot Nothing Then DbTransaction.Rollback()
                    MsgBox(ex.Message)
                End Try



            End Using


        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
        Return Ds


    End Function

    ''' <summary>
    ''' strEmpId names a table whose rows list employee ids; it is not an id itself. For the whole
    ''' calendar month of dt_Start, the employees' rows in emp_allowance_master and
    ''' emp_working_master are deleted and recopied from the matching _tra tables. For example, a
    ''' start of 15 March replaces all March rows. The DataSet returned is never filled.
    ''' </summary>
    Public Function Insert_All_AttendanceMaster_Process(ByVal connectionString As String, ByVal dt_Start As Date, ByVal strEmpId As String, Optional ByVal strDbType As String = "ACCESS") As Data.DataSet
        Dim Ds As Data.DataSet = Nothing
        Dim DbTransaction As OleDbTransaction = Nothing
        Try
            Ds = New DataSet
            Dim cmd As New OleDbCommand


            Using Con As New OleDbConnection(connectionString)

                Try

                    Con.Open()
                    DbTransaction = Con.BeginTransaction
                    cmd.Connection = Con
                    cmd.Transaction = DbTransaction


                    ' Each delete runs before its insert, so running this twice for the same month
                    ' does not duplicate rows.
                    cmd.CommandText = "delete from  emp_allowance_master where employee_id in (Select * from  " & strEmpId & ")    and  Format(month_date,'MM')=Format(cdate('" & dt_Start & "'),'MM') and Format(month_date,'yyyy')=Format(cdate('" & dt_Start & "'),'yyyy')"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "insert into emp_allowance_master select * from emp_allowance_tra where employee_id in(Select * from   " & strEmpId & ")    and  Format(month_date,'MM')=Format(cdate('" & dt_Start & "'),'MM') and Format(month_date,'yyyy')=Format(cdate('" & dt_Start & "'),'yyyy')"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = " delete from emp_working_master where employee_id in (Select * from   " & strEmpId & ")    and  Format(month_date,'MM')= Format(cdate('" & dt_Start & "'),'MM') and Format(month_date,'yyyy')=Format(cdate('" & dt_Start & "'),'yyyy') "
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "insert into emp_working_master select * from emp_working_tra where employee_id in (Select * from  " & strEmpId & ")    and  Format(month_date,'MM')=Format(cdate('" & dt_Start & "'),'MM') and Format(month_date,'yyyy')=Format(cdate('" & dt_Start & "'),'yyyy') "
                    cmd.ExecuteNonQuery()
                    ' All four statements commit together or, on an error, are rolled back
                    ' together.
                    DbTransaction.Commit()
                Catch ex As Exception
                    If DbTransaction IsNot Nothing Then DbTransaction.Rollback()
                    MsgBox(ex.Message)
                Finally
                    ' The id table is dropped whether the copy succeeded or failed, so callers
                    ' must not reuse it afterwards.
                    Drop_Table(connectionString, strEmpId)

                End Try
            End Using


        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
        Return Ds


    End Function
End Module
