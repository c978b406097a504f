' Builds a daily attendance report from raw device punches in an Access database, using a chain of
' scratch tables with random names on one OleDb connection and one transaction. Punches are loaded
' into memory, punches that come too soon after another are dropped, and the rest are written to a
' scratch table. SQL updates then give each punch a shift and a shift day, using scheduled,
' default and day-shift rules. The punches are then padded to an even count per employee and day,
' numbered, paired into enter/out rows and turned into minute totals. Each statement reads the
' table built by the one before it, so the order of steps must be kept.
Imports Oracle.DataAccess.Client
Imports System.Data.OleDb
Imports System.Data.SqlClient


Partial Module DalModuleFunction

#Region "Function for attendance module "

  ''' <summary>
  ''' strEmpId is the name of a table holding the employee ids, not an id itself: it is spliced into
  ''' "select * from" and joined on emp_id. intRepType 0 gives one summary row per employee, and 3
  ''' gives one row per enter/out pair. The result is the Attendance_info table of the returned
  ''' DataSet.
  ''' </summary>
  Public Function Attendance_Log_Daily_Attendance(ByVal connectionString As String, ByVal strEmpId As String, ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal intRepType As Integer = 0, Optional ByVal strDbType As String = "ACCESS") As DataSet
    Dim Ds As DataSet = Nothing
    Try


      Dim adap1 As DataTable

      Dim FromDate As Date
      Dim lngPunchCount As Integer
      Dim lngTotalmin, lngEmpId As Integer
      Dim strEnterTime, strOutTime, StrTagStatus As String
      Dim SameIndateString As String
      Dim intOut, intTotal_Min As Integer
      Dim DateOutTime As Date
      Dim StrEnterTimeOld As Date
      ' Ds is created before any database work, so a failure anywhere still returns an empty
      ' DataSet rather than Nothing.
      Ds = New DataSet
      Dim intMonth, intYear As Integer
      Dim strFirstDay As String


      Dim row_No As Integer
      Dim i As Integer
      Dim strDateSeparator As String

      Using Cn As New OleDbConnection(connectionString)
        Dim cmd As New OleDbCommand
        Dim dt As New DataTable
        Dim dt_delete As New DataTable
        Dim Trn As OleDbTransaction
        Dim DtFrom As Date
        Dim empDt_Table As DataTable


        Dim StrFileName As String
        Dim strSql As String
        Dim strDateFormat As String

        intMonth = dt_Start.Month
        intYear = dt_Start.Year

        Dim strShiftTbl As String
        Dim strAttTbl As String
        Dim strMorgTbl As String
        Dim str_shiftDays As String
        Dim strdefaultshift As String
        Dim strshift As String


        Try
          Cn.Open()
          Trn = Cn.BeginTransaction
          cmd.Connection = Cn
          cmd.Transaction = Trn

          ' The end date is moved forward one day so that BETWEEN reaches midnight after the last
          ' requested day and the whole last day is read. It is moved back before the final indate
          ' filter.
          dt_End = DateAdd(DateInterval.Day, 1, dt_End)

          strDateSeparator = GetDateSeparator()
          ' Builds a first-of-January-1900 date string with the system date separator. The
          ' intRepType 0 query compares it with left_date, so an employee with that left_date is
          ' treated as still employed.
          strFirstDay = "01" & strDateSeparator & "01" & strDateSeparator & "1900"

          ' Each punch row gets extra columns: time_value from the employee's rule_id 1 category
          ' (the duplicate window in minutes), a Tag defaulting to 'N', Indate as the date part of
          ' the punch, and shift_id 0. Rows are ordered by employee, then by punch time, and the
          ' loops below depend on that order.
          cmd.CommandText = "SELECT T1.punch_month,T1.Emp_id,T1.Card_Number ,format(T1.Att_PunchDownDate,'yyyy/MM/dd') as Att_PunchDownDate , " & _
                            "  T1.att_punchrecdate,T1.Dev_Id,T1.Dev_Location,T1.Dev_Direction,T1.Punch_RawDate,T1.Dev_Verify,T1.Punch_Tag,T1.Aprved_Tag,T1.Apl_userid,T1.comp_id,T1.remarks," & _
                            "(select count(*) from tran_deviceattrec  where emp_id=T1.emp_id and att_punchrecdate<T1.att_punchrecdate ) as row,e.time_value,'N' as tag,cdate(format(T1.att_punchrecdate,'yyyy/MM/dd')) as Indate,0 as shift_id " & _
                            " FROM  ((tran_deviceattrec T1 inner join employees d on T1.emp_id=d.employee_id ) inner join category_master_tra e on (e.id=d.category_id and  e.rule_id=1))   " & _
                            " where T1.emp_id in (select * from " & strEmpId & ") and cdate(T1.att_punchrecdate) between cdate('" & dt_Start & "') and   cdate('" & dt_End & "')  order by T1.emp_id,T1.att_punchrecdate"

          'Get data from tran_deviceattrec
          InitializeDataAdapter(cmd, "ACCESS")
          AccessDataAdapter.Fill(dt)
          'Filter data for distint Emp id from dt
          dt_delete = dt.Copy

          empDt_Table = New DataTable

          ' Passing True to ToTable gives one row per distinct Emp_id, so each employee's punches
          ' are scanned in a separate pass.
          empDt_Table = dt.DefaultView.ToTable(True, "Emp_id")

          For intEmpRow As Integer = 0 To empDt_Table.Rows.Count - 1
            lngEmpId = empDt_Table.Rows(intEmpRow)(0)
            'Filter data for each employee in dt
            For y As Integer = 0 To dt.Rows.Count - 1
              If lngEmpId = dt.Rows(y)("Emp_id") Then
                StrEnterTimeOld = dt.Rows(y)("Indate")
                ' The filter compares the Indate of each row with that of row y as a DateTime, so
                ' the count below is the number of punches the employee has on that calendar day.
                SameIndateString = String.Format("Convert([Indate],'System.DateTime') = '{0}'", StrEnterTimeOld)
                'count row for each date
                lngPunchCount = dt.Compute("count(att_punchrecdate)", "" & SameIndateString & " and emp_id=" & lngEmpId.ToString & "")
                intOut = 0
                ' A punch that is the only one on its day is always kept. This runs even if an
                ' earlier punch had marked it 'D', and it puts that row back to 'N'.
                If lngPunchCount = 1 Then
                  dt_delete.Rows(y).Item("Tag") = "N"
                Else
                  ' FromDate is the base punch. Later punches are measured against it only while
                  ' this row is still tagged 'N'.
                  FromDate = IIf(IsDBNull(dt.Rows(y).Item("att_punchrecdate")), 0, dt.Rows(y).Item("att_punchrecdate"))
                  StrTagStatus = dt_delete.Rows(y).Item("Tag")


                  ' intOut is the duplicate window in minutes, taken from the employee's category.
                  intOut = dt.Rows(y).Item("time_value")
                  i = 0
                  ' Only punches that are still kept act as a base, so a punch that was dropped
                  ' cannot drop the ones after it.
                  If StrTagStatus = "N" Then          'tag is N
                    'compare first punchin time with second and third and fourth punch time

                    For i = y To dt.Rows.Count - 1            '3data so compare with 2,3 rdrow
                      If lngEmpId = dt.Rows(i)("Emp_id") Then
                        DateOutTime = dt.Rows(i)("att_punchrecdate")
                        ' Rows are in time order, so for i after y the difference is zero or
                        ' positive. The scan runs to the end of the table and checks only the
                        ' employee, so it can reach punches on later days.
                        intTotal_Min = DateDiff(DateInterval.Minute, FromDate, DateOutTime)
                        'compare punchin and punchcurrent between time

                        If i <> y Then
                          ' Row y itself is skipped; another punch in the same minute counts 0.
                          If intTotal_Min < (intOut) Then
                            ' Example: with a window of 5, punches at 09:00, 09:03 and 09:10 give
                            ' differences of 3 and 10. Only 09:03 is tagged 'D'. 09:10 then
                            ' becomes the base for the punches after it.
                            dt_delete.Rows(i)("Tag") = "D"
                          End If
                        End If
                      End If
                    Next
                  End If
                End If
              End If
            Next
          Next

          ' Only rows still tagged 'N' stay visible through the view that is bulk inserted below.
          dt_delete.DefaultView.RowFilter = "Tag='N'"
          Dim StrEmppunchA As String
          Dim strEmpPunch As String

          StrEmppunchA = Create_RandomTableName() & "_emppunchdtlA"

          'Filter Not D datas to build row_order
          dt_delete.Columns.Remove("tag")
          ' Dropping Tag, time_value and row leaves the same columns, in the same order, as the
          ' empty table created next. Both column lists must stay in step for the bulk insert to
          ' line up.
          dt_delete.Columns.Remove("time_value")
          dt_delete.Columns.Remove("row")

          'Create temp table for the distinct data
          cmd.CommandText = "SELECT T1.punch_month,T1.Emp_id,T1.Card_Number ,format(T1.Att_PunchDownDate,'yyyy/MM/dd') as Att_PunchDownDate , " & _
                            "  T1.att_punchrecdate,T1.Dev_Id,T1.Dev_Location,T1.Dev_Direction,T1.Punch_RawDate,T1.Dev_Verify,T1.Punch_Tag,T1.Aprved_Tag,T1.Apl_userid,T1.comp_id,T1.remarks,cdate(format(T1.att_punchrecdate,'yyyy/MM/dd')) as Indate,0 as shift_id into " & StrEmppunchA & " FROM  tran_deviceattrec T1  where 1=2"

          ' The WHERE 1=2 clause makes SELECT INTO create an empty table that only copies the
          ' column layout of the projection.
          cmd.ExecuteNonQuery()

          ' The filtered punches are passed to BlukInsert_Table on the same connection and
          ' command, so they share the open transaction.
          BlukInsert_Table(Cn, cmd, dt_delete.DefaultView.ToTable, StrEmppunchA, "ACCESS", "")


          '********
          'get shift_start and out form shift_start to keep for each employee

          Dim strShdIn, strShdOut, strShd As String

          strShdIn = Create_RandomTableName() & "_emp_shift_schedule"
          ' Builds a time window for each scheduled night shift ('N'). InTime is the shift start
          ' on month_date minus the rule 17 hours, and OutTime is the shift end plus the rule 18
          ' hours. The join keeps only 'N' shifts, so the iif always picks the next day. Example:
          ' a 22:00–06:00 shift with 2 and 3 gives 20:00 on month_date to 09:00 the next day.
          cmd.CommandText = "select a.employee_id,a.curr_shift_id,dateadd('h',-d.time_value,format([a.month_date],'short Date') &' ' & format([b.shift_start],'Short Time'))  as InTime," & _
                            " dateadd('h',e.time_value,iif(b.shift_status='N',dateadd('d',1,a.month_date), a.month_date) &' ' & format(b.shift_end,'Short Time') )  as outTime into " & strShdIn & _
                            "  from ((((emp_shift_schedule a inner join shift_master b on (a.curr_shift_id=b.id and b.shift_status='N')) " & _
                            "inner join employees c on c.employee_id=a.employee_id) inner join category_master_tra d on (d.id=c.category_id and d.rule_id =17)) " & _
                            "inner join category_master_tra e on (e.id=c.category_id and e.rule_id =18)) where cdate(a.month_date) between cdate('" & dt_Start & "')  and cdate('" & dt_End & _
                            "') and a.employee_id in (select * from " & strEmpId & ")"


          cmd.ExecuteNonQuery()
          '*********
          'Update Shift_id and indate in temp table From shift_start & and join shift_start table

          strSql = "UPDATE  " & StrEmppunchA & " INNER JOIN  " & strShdIn
          ' A punch inside a scheduled window takes that shift and has its indate moved to the day
          ' the window starts. So a punch at 02:00 counts toward the previous evening's shift day.
          strSql = strSql & "   ON( [" & StrEmppunchA & "].[emp_id] = [" & strShdIn & "].[employee_id]  " & _
                   "and  cdate([" & StrEmppunchA & "].[att_punchrecdate]) between [" & strShdIn & "].[intime] and [" & strShdIn & "].[outtime] )" & _
                   " SET [" & StrEmppunchA & "].[shift_id]  = [" & strShdIn & "].[curr_shift_id]" & _
                   " ,[" & StrEmppunchA & "].[indate]= cdate(format([" & strShdIn & "].[intime ],'yyyy/MM/dd')) "

          cmd.CommandText = strSql
          cmd.ExecuteNonQuery()

          '*************
          'Update data for different day shift
          strSql = "UPDATE ((  " & StrEmppunchA & " INNER JOIN " & _
                    " emp_shift_schedule " & _
                    "  ON( [" & StrEmppunchA & "].[emp_id] = [emp_shift_schedule].[employee_id] " & _
                    " and  cdate([" & StrEmppunchA & "].[indate]) = [emp_shift_schedule].[month_date] " & _
                    " ) ) inner join shift_master on( [shift_master].[id]= [emp_shift_schedule].[curr_shift_id] " & _
                    " and [shift_master].[shift_status]='D' )) SET [" & StrEmppunchA & "].[shift_id]  =[emp_shift_schedule].[curr_shift_id]"
          ' Day shifts ('D') are matched on the punch's calendar indate alone, with no time
          ' window.
          cmd.CommandText = strSql
          cmd.ExecuteNonQuery()

          'create tables for build default_shift and shift_days tables
          strShd = Create_RandomTableName() & "_ShiftDays"
          cmd.CommandText = "create table  " & strShd & "([Days] datetime) "
          cmd.ExecuteNonQuery()
          ' The new one-column table is passed to Month_Calender with the extended date range and
          ' the column name "Days". The default-shift step below joins employees against its rows.
          Month_Calender(Cn, cmd, dt_Start, dt_End, strShd, "Days", "Y")

          strdefaultshift = Create_RandomTableName() & "_default_Shift"
          ' The derived table D and the days table have no join condition, so each employee's
          ' default night shift is paired with every day in the table. This gives windows built
          ' the same way as the scheduled ones, but from employees.shift_id.
          cmd.CommandText = "select * into " & strdefaultshift & _
                            "  from (select dateadd('h',-D.time_value,format([a.days],'short Date') &' ' & format([D.shift_start],'Short Time'))  as InTime," & _
                            " dateadd('h',D.time_valueN,iif(D.shift_status='N',dateadd('d',1,a.days), a.days) &' ' & format(D.shift_end,'Short Time') )  as outTime,D.employee_id,D.shift_id " & _
                             " from (select  d.time_value as time_value,e.time_value as time_valueN,c.shift_start as shift_start,c.shift_end,c.shift_status,b.employee_id,b.shift_id  from " & _
                             "((( employees b inner join shift_master c on (b.shift_id=c.id and c.shift_status='N'))" & _
                            " inner join  category_master_tra d on (d.id=b.category_id and d.rule_id =17))  inner join category_master_tra e on (e.id=b.category_id and e.rule_id =18))" & _
                            " where b.employee_id in (select * from " & strEmpId & ") ) as D," & strShd & "  a" & _
                            " order by  D.employee_id,a.days ) as res"

          cmd.ExecuteNonQuery()

          ' Default windows only touch punches that still have no shift, so a scheduled shift
          ' always takes priority over the employee's default.
          cmd.CommandText = "update  " & StrEmppunchA & "  inner join " & strdefaultshift & "  " & _
                            "on ([" & strdefaultshift & "].[employee_id]=[" & StrEmppunchA & "].[emp_id]" & _
                            " and ( [" & StrEmppunchA & "].[shift_id]=0 or [" & StrEmppunchA & "].[shift_id] is null )" & _
                            " and [" & StrEmppunchA & "].[att_punchrecdate] between cdate([" & strdefaultshift & "].[intime]) and cdate([" & strdefaultshift & "].[outtime]) )" & _
                            "  set [" & StrEmppunchA & "].[shift_id]=[" & strdefaultshift & "].[shift_id] ," & _
                            "[" & StrEmppunchA & "].[indate]=format([" & strdefaultshift & "].[Intime],'Short Date') "
          cmd.ExecuteNonQuery()

          'Update different day shift which join with employees table
          cmd.CommandText = "update (( " & StrEmppunchA & "  inner join employees" & _
                            " on ([employees].[employee_id]=[" & StrEmppunchA & "].[emp_id] and [" & StrEmppunchA & "].[shift_id]=0 or [" & StrEmppunchA & "].[shift_id] is null )) " & _
                            " inner join shift_master on ([shift_master].[id]=[employees].[shift_id] and [shift_master].[shift_status]='D')) " & _
                            " set [" & StrEmppunchA & "].[shift_id]=[employees].[shift_id]" & _
                            " where (select count(curr_shift_id) from emp_shift_schedule where employee_id=[" & StrEmppunchA & "].[emp_id] " & _
                            " and    cdate([emp_shift_schedule].[month_date])=cdate([" & StrEmppunchA & "].[indate]))=0  "
          ' A punch that is still unassigned gets the employee's default day shift, but only when
          ' there is no schedule row at all for that indate.
          cmd.ExecuteNonQuery()

          cmd.CommandText = "update ((" & StrEmppunchA & "  inner join employees" & _
                            " on ([employees].[employee_id]=[" & StrEmppunchA & "].[emp_id] and [" & StrEmppunchA & "].[shift_id]=0 or [" & StrEmppunchA & "].[shift_id] is null )) " & _
                            " inner join emp_shift_schedule" & _
                            " on ([emp_shift_schedule].[employee_id]=[" & StrEmppunchA & "].[emp_id] " & _
                            "and cdate([" & StrEmppunchA & "].[indate])=cdate([emp_shift_schedule].[month_date]) and [emp_shift_schedule].[curr_shift_id] in (" & _
                            "1001,1002))) " & _
                            " set  [" & StrEmppunchA & "].[shift_id]=[employees].[shift_id] "
          ' A punch that is still unassigned also falls back to the employee's default shift when
          ' that day's schedule holds curr_shift_id 1001 or 1002.
          cmd.ExecuteNonQuery()

          strEmpPunch = Create_RandomTableName() & "_emppunchdtl"


          'Copy data from strempPunchA to strempPunch and add row_order column to it/


          cmd.CommandText = "select *,0 as row_order into " & strEmpPunch & " from " & StrEmppunchA & " where shift_id>0  "
          ' Punches left with no shift are dropped here. row_order starts at 0 and is filled in
          ' further down.
          cmd.ExecuteNonQuery()
          ' For each employee and indate with an odd number of punches, a 'Manual' row is added
          ' that copies the latest punch. This makes the count even so every punch has a partner.
          ' Example: 09:00, 13:00 and 18:00 gain a second 18:00 row, which gives the pairs
          ' 09:00–13:00 and 18:00–18:00.
          cmd.CommandText = "insert into  " & strEmpPunch & _
                            "  (emp_id,punch_month,Indate,Att_punchrecdate,Dev_id,Punch_RawDate," & _
                            "punch_tag,Aprved_tag,card_number,comp_id,dev_location,apl_userid,Att_Punchdowndate," & _
                            "dev_direction,dev_verify,shift_id,remarks,row_order)" & _
                            " select distinct a.Emp_id,max(a.punch_month) as punch_month ,a.Indate," & _
                            " max(a.att_punchrecdate) as att_punchrecdate ,max(a.Dev_id) as Dev_id,max(a.Punch_RawDate) as Punch_RawDate," & _
                            "'Manual' as punch_tag,'A' as Aprved_Tag,max(a.card_number) as card_number,0 as comp_id,max(a.dev_location) as dev_location," & _
                            "max(a.apl_userid) as apl_userid ,max(a.att_punchdowndate) as att_punchdowndate ," & _
                            "max(a.dev_direction) as dev_direction ,max(a.dev_verify) as Dev_verify,max(shift_id) as shift_id,'' as remarks,0 as row_order" & _
                            " from  " & strEmpPunch & "  a" & _
                            " GROUP BY  a.Indate,a.emp_id having COUNT(a.Indate) mod 2=1" & _
                            " ORDER BY max(a.att_punchrecdate) "

          cmd.ExecuteNonQuery()

          'Update Comp_Id according to employees table
          cmd.CommandText = "update " & strEmpPunch & _
                            " inner join employees on [employees].[employee_id]=[" & strEmpPunch & "].[emp_id]" & _
                            " set [" & strEmpPunch & "].[comp_id] =[employees].[comp_id]"
          ' The padding rows were inserted with comp_id 0, so comp_id is filled in again from
          ' employees for every row.
          cmd.ExecuteNonQuery()

          'Add Row_Order To strEmpPunch table

          cmd.CommandText = "select * from " & strEmpPunch & " order by emp_id, att_punchrecdate"
          InitializeDataAdapter(cmd, "ACCESS")
          dt = New DataTable
          AccessDataAdapter.Fill(dt)
          row_No = 0
          ' Numbers each employee's rows 1, 2, 3 and so on across all dates, and restarts when the
          ' next row is a different employee. Example: three rows for one employee get 1, 2 and
          ' 2+1=3, and the count resets for the next employee. Every day now has an even count, so
          ' an odd row_order is the first punch of a pair.
          For y As Integer = 0 To dt.Rows.Count - 1
            lngEmpId = dt.Rows(y)("emp_id")
            If y = dt.Rows.Count - 1 Then
              dt.Rows(y)("row_order") = row_No + 1
            Else
              If lngEmpId = dt.Rows(y + 1)("emp_id") Then
                row_No = row_No + 1
                dt.Rows(y)("row_order") = row_No

              Else
                dt.Rows(y)("row_order") = row_No + 1
                row_No = 0
              End If
            End If
          Next
          ' The numbered rows are passed to BlukInsert_Table with the same table name, on the same
          ' connection and command as before.
          Call BlukInsert_Table(Cn, cmd, dt, strEmpPunch, "ACCESS", "")

          Dim strPunch, strEmpPunchFinal As String
          strPunch = Create_RandomTableName() & "_punchrec"
          Dim str2 As String
          'CREATE TEMP COLUMN "SNO" FOR AVOID DOUBLE ROW_ORDER & CAN JOIN BETWEEN PUNCHIN AND PUNCHOUT DATAS BY SNO

          cmd.CommandText = "select *, (select count(*) from  " & strEmpPunch & " s where cdate(s.indate)=cdate(BB.indate) and row_order<=a.row_order and emp_id=a.emp_id   ) as sno into " & strPunch & _
                            "  from (select a.*,'' as punch_status from  " & strEmpPunch & " a inner join shift_master b on a.shift_id=b.id) as BB " & _
                            " order by a.emp_id,a.row_order,a.att_punchrecdate"
          ' sno is the position of each row within its employee's day. It counts the same-day rows
          ' whose row_order is no higher, so the first and second punches of a day are 1 and 2. It
          ' is used to join each punch to the one after it.
          cmd.ExecuteNonQuery()

          ' An odd row_order marks an enter punch ('I') and an even one an exit punch ('O').
          cmd.CommandText = "update " & strPunch & " set punch_status=iif(row_order mod 2=1 ,'I' , 'O' ) "
          cmd.ExecuteNonQuery()

          cmd.CommandText = "delete from " & strPunch & " where indate is null"
          cmd.ExecuteNonQuery()


          strEmpPunchFinal = Create_RandomTableName() & "_punch_data"

          'INNER JOIN TO STRPUNCHREC  BETWEEN PUNCH_STATUS 'I' AND PUNCH_STATUS 'O' AND SNO =SNO+1 OF PUNCHTIME

          cmd.CommandText = "select distinct  a.emp_id,a.punch_month,a.indate,cdate(a.att_punchrecdate) as  enter_time," & _
                            "cdate(iif(isnull(c.att_punchrecdate),a.att_punchrecdate,c.att_punchrecdate)) as  out_time," & _
                            "a.dev_id,a.punch_tag,a.aprved_tag,a.card_number,a.comp_id,a.dev_location,a.apl_userid,a.att_punchdowndate," & _
                            "a.dev_direction,a.dev_verify,a.punch_rawdate,a.sno,a.row_order,a.shift_id,a.remarks into  " & strEmpPunchFinal & _
                            " from (( " & strPunch & " a inner join  " & _
                            strPunch & " b on (a.emp_id=b.emp_id and a.indate=b.indate and a.punch_status='I' and a.sno=b.sno)) left  join  " & _
                            strPunch & " c on (a.emp_id=c.emp_id and a.indate=c.indate and c.punch_status='O' and c.sno=(a.sno+1)))  order by a.emp_id,a.indate "

          ' Each enter row is joined to the exit row with the next sno on the same day. If there
          ' is none, out_time equals enter_time. Example: 09:00(1), 13:00(2), 14:00(3) and
          ' 18:00(4) give the pairs 09:00–13:00 and 14:00–18:00.
          cmd.ExecuteNonQuery()

          strEmpPunch = Create_RandomTableName() & "_emppunch"
          ' TAKE DIFFERENCE BETWEEN ENTER_TIME AND OUT_TIME
          cmd.CommandText = "select distinct a.*,DATEDIFF('n',a.enter_time,a.out_time) as Total_Minute,1005 as I_half,1005 as II_half,1005 as Work_status," & _
                            " DATEDIFF('n',a.enter_time,a.out_time) as Total_Min,b.shift_groupid,b.holiday_group,b.leave_group,1005 as work_id,'Full Day' as day_status,0 as shift_late_minute," & _
                            "0 as shift_early_dep_minute,0 as ot_minute into " & strEmpPunch & "  from " & strEmpPunchFinal & " a inner join " & _
                            " employees b on a.emp_id=b.employee_id  order by a.emp_id,enter_time "
          ' Total_Minute and Total_Min are the minutes from enter to exit. Status and work codes
          ' start at 1005 with 'Full Day', and late, early and overtime minutes start at 0. The
          ' employee's shift, holiday and leave groups are copied in.
          cmd.ExecuteNonQuery()

          'if two date has one data,total minute count nagative value which delete
          'the record and if work status is holiday total_minute will equal 0

          dt_End = DateAdd(DateInterval.Day, -1, dt_End)


          ' dt_End has just been moved back to the requested last day. Pairs with a negative
          ' duration are removed.
          cmd.CommandText = "delete from " & strEmpPunch & " where total_minute<0 "
          cmd.ExecuteNonQuery()

          cmd.CommandText = "update " & strEmpPunch & " set total_minute=0 where work_status=1007  "
          cmd.ExecuteNonQuery()


          cmd.CommandText = "update " & strEmpPunch & " set  total_min=datediff('n',enter_time,out_time)"
          cmd.ExecuteNonQuery()

          ' Rows whose shift day falls outside the requested range are dropped. This removes
          ' punches from the extra day read at the start, while night-shift punches after midnight
          ' stay on their own shift day.
          cmd.CommandText = "delete from " & strEmpPunch & " where  cdate(indate)< cdate('" & dt_Start & "') or cdate(indate)> cdate('" & dt_End & "') "

          cmd.ExecuteNonQuery()

          Dim strEmpShiftPunch As String

          strEmpShiftPunch = Create_RandomTableName() & "_EmpShiftPunch"


          ' The summary starts from employees with a LEFT JOIN, so an employee with no punches
          ' still gets a row. That row has dt_Start as its times, 0 minutes and default device
          ' values. Its shift comes from the punches, then from the schedule for the first day of
          ' the month, then from employees.shift_id. The inner join with the strEmpId table keeps
          ' only the requested employees.
          If intRepType = 0 Then
            cmd.CommandText = "select R.* into " & _
                               strEmpShiftPunch & " from (select distinct max(iif(isnull(a.punch_month),'" & _
                                dt_Start & "', a.punch_month)) as punch_month ,b.employee_id as emp_id,trim(b.card_no) as card_no," & _
                                                   "trim(b.employee_code) as [Employee Code], " & _
                                                    "(iif(isnull(b.employee_fname),'',trim(b.employee_fname)) & ' ' & " & _
                                                    "iif(isnull(b.employee_lname),'',trim(b.employee_lname))) as [Employee Name], " & _
                                                    "min(iif(isnull(a.enter_time),'" & dt_Start & "', a.enter_time)) as enter_time, " & _
                                                    "max(iif(isnull(a.out_time),'" & dt_Start & "',a.out_time)) as out_time, " & _
                                                    "iif(isnull(max(a.total_min)),0,max(a.total_min)) as total_min," & _
                                                    "max(iif(isnull(a.punch_rawdate),'" & dt_Start & "',a.punch_rawdate)) as att_punchdowndate," & _
                                                    "max(iif(isnull(a.punch_rawdate),'" & dt_Start & "',a.punch_rawdate)) as Att_PunchRecDate," & _
                                                    "max(iif(isnull(a.dev_id),1,a.dev_id)) as dev_id ," & _
                                                    "max(iif(isnull(a.dev_location),'',a.dev_location)) as dev_location," & _
                                                    "max(iif(isnull(a.dev_direction),'In/Out',a.dev_direction))  as dev_direction, " & _
                                                    "max(a.punch_rawdate) as punch_rawdate," & _
                                                    "max(iif(isnull(a.dev_verify),'fp',a.dev_verify))  as dev_verify," & _
                                                    "max(iif(isnull(a.punch_tag),'Manual',a.punch_tag))  as punch_tag," & _
                                                    "max(iif(isnull(a.aprved_tag),'A',a.aprved_tag)) as aprved_tag ," & _
                                                    "max(iif(isnull(a.apl_userid),0,a.apl_userid)) as apl_userid ," & _
                                                    "max(b.comp_id) as comp_id,max(a.I_half) as I_half,max(a.II_half) as II_half ," & _
                                                    "max(a.total_minute) as total_minute ,max(a.work_status) as work_status,'N' as continu_work," & _
                                                    "max(b.shift_groupid) as shift_groupid,iif(isnull(max(a.shift_id)),iif(isnull(c.curr_shift_id),b.shift_id,c.curr_shift_id),max(a.shift_id) ) as shift_id, 0 as break_minute," & _
                                                    "max(a.ot_minute) as ot_minute, max(a.shift_late_minute) as shift_late_minute," & _
                                                    "max(a.shift_early_dep_minute) as early_dep_minute,'NO' as apply_short_leave,max(a.remarks) as remarks," & _
                                                    "max(iif(isnull(b.holiday_group),0,b.holiday_group))  as holiday_group," & _
                                                    "max(iif(isnull(b.leave_group),0,b.leave_group))  as leave_group," & _
                                                    "max(iif(isnull(a.work_id),1005,a.work_id))  as work_id ,max(iif(isnull(a.day_status),'Full Day',a.day_status))  as day_status   " & _
                                                    "from ((employees b  left  join " & strEmpPunch & " a  on a.emp_id=b.employee_id)  " & _
                                                    "left join emp_shift_schedule c on (b.employee_id=c.employee_id and month(c.month_date)=" & intMonth.ToString & "   and year(c.month_date)=" & intYear.ToString & "  and day(c.month_date) =01  and ((format(b.Left_date,'dd/MM/yyyy')='" & strFirstDay & "' or  cdate(b.left_date) >=cdate('" & dt_Start & "')) and cdate(b.join_date)<=cdate('" & dt_Start & "') ) )) " & _
                                                    "group by b.employee_id,b.employee_code,b.Card_no,b.employee_fname,b.employee_lname ,a.ot_minute, a.shift_late_minute,a.shift_early_dep_minute,b.shift_id,a.remarks ,c.curr_shift_id) R " & _
                                                    " inner join " & strEmpId & " t on R.emp_id=t.emp_id"


          ElseIf intRepType = 3 Then
            ' The detail report keeps one row per enter/out pair with the employee code and name,
            ' and no grouping.
            cmd.CommandText = "select distinct a.punch_month,a.emp_id,trim(a.card_number) as card_no," & _
                          "trim(b.employee_code) as [Employee Code], " & _
                           "iif(isnull(b.employee_fname),'',trim(b.employee_fname)) & ' ' & " & _
                           "iif(isnull(b.employee_lname),'',trim(b.employee_lname)) as [Employee Name],enter_time, " & _
                            " out_time, total_min,att_punchdowndate,punch_rawdate as Att_PunchRecDate,dev_id ,dev_location,dev_direction," & _
                               " punch_rawdate,dev_verify,punch_tag,aprved_tag, apl_userid,a.comp_id,I_half,II_half,total_minute ,work_status," & _
                               "'N' as continu_work,a.shift_groupid, a.shift_id, 0 as break_minute, ot_minute, shift_late_minute,shift_early_dep_minute as early_dep_minute" & _
                           ",'NO' as apply_short_leave,remarks,a.holiday_group,a.leave_group,work_id,day_status" & _
                           " into " & strEmpShiftPunch & " from " & strEmpPunch & " a  inner join employees b  on a.emp_id=b.employee_id"

          End If
          cmd.ExecuteNonQuery()

          ' Both totals are computed again from the final times. In the summary this is the span
          ' from first entry to last exit. Example: 09:00 to 18:00 gives 540.
          cmd.CommandText = "update " & strEmpShiftPunch & " set  total_min=datediff('n',enter_time,out_time),total_minute=datediff('n',enter_time,out_time)"
          cmd.ExecuteNonQuery()


          ' The shift name comes from shift_master, or from the DAYSTATUS entries of
          ' emp_common_master when there is no match. Numeric employee codes are left-padded with
          ' zeros to 49 characters, so "12" sorts before "100" in the text sort.
          cmd.CommandText = "select a.*,iif(isnull(b.disp_name),c.disp_name,trim(b.disp_name)) as shift_name from " & _
                            "((" & strEmpShiftPunch & " a  left join shift_master b  on a.shift_id=b.id )" & _
                            "left join emp_common_master c on (a.shift_id=c.id and c.tag_type='DAYSTATUS'))  " & _
                            " order by  iif(isnumeric(trim(a.[Employee Code]))=True, right(String(49,'0') + a.[Employee Code]," & _
                            "49),trim(a.[Employee Code])),a.enter_time"


          InitializeDataAdapter(cmd, "ACCESS")
          ' The last query is read into Ds under the table name Attendance_info. Nothing after
          ' this point adds to Ds.
          AccessDataAdapter.Fill(Ds, "Attendance_info")

        Catch ex As Exception
          ' After a rollback, the transaction's Connection is Nothing, so the same check in
          ' Finally does not roll back a second time.
          If Trn IsNot Nothing AndAlso Trn.Connection IsNot Nothing Then Trn.Rollback()
          MsgBox(ex.Message)
        Finally

          ' Trn is never committed, so this rolls back the work done through it after Ds has been
          ' filled. The returned DataSet already holds its rows in memory.
          If Trn IsNot Nothing AndAlso Trn.Connection IsNot Nothing Then Trn.Rollback()

          ' The table named by strEmpId is passed to Drop_Table whether or not the work succeeded.
          Drop_Table(connectionString, strEmpId)
        End Try

      End Using

    Catch ex As Exception
      ' Errors are shown in a message box rather than passed to the caller, so the caller gets a
      ' DataSet that may have no Attendance_info table.
      MsgBox(ex.Message)

    End Try
    Return Ds
  End Function

#End Region

End Module
