' Builds an attendance punch-detail report from an Access database over OleDb, with each punch's
' stored image, the employee photo and temperature. The function reads device punches for a set of
' employees and drops repeat punches that fall within a per-employee minute gap. It then gives
' each remaining punch a shift and a working date through a chain of temporary tables, all created
' inside one transaction. The punches are numbered per employee, paired into in/out rows and
' filtered by report type, device and punch source, and the result is loaded into a DataSet table
' named Present_Absent. At the end the transaction is rolled back whether or not the work
' succeeded, and the caller's employee-id table name is passed to Drop_Table.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Math
Partial Module DalModuleFunction
#Region "  MAIN FUNCTION"

    ''' <summary>
    ''' strEmpId is spliced into the SQL as a row source, so it must name a table or query whose
    ''' rows hold employee ids. dt_Start and dt_End are calendar dates, and their time parts are
    ''' extended below. intRepType selects the report: 0 gives all punches, 1 gives only days with a
    ''' zero-minute pair and 2 gives only days without one. strDevice_Code and strPunchTag narrow
    ''' the final select.
    ''' </summary>
    Public Function MySP_PunchDetail_WithImage(ByVal connectionString As String, ByVal strEmpId As String, _
                                ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal intRepType As Integer = 0, Optional ByVal strDevice_Code As String = "", Optional ByVal strPunchTag As String = "", Optional ByVal strDbType As String = "ACCESS") As DataSet

        ' The DataSet is created before the connection opens, so the caller still receives a
        ' DataSet when a later step fails.
        Dim objDs As DataSet
        Dim ObjTran As OleDbTransaction
        Try
            objDs = New DataSet()
            Using ObjConn As New OleDbConnection(connectionString)
                Dim objDt As DataTable
                Dim objSpDt As DataTable

                Dim objCom As New OleDbCommand
                Dim objDtHoliday As DataTable
                Dim strIn_Half, strWork_Sts, str_Empid, str_Remarks As String
                Dim int_leave, int_permission, int_temp, int_in_Adj, int_Out_Adj, intjset As Integer
                Dim dt_Misdate, dt_MisSingdate As DateTime
                Dim dt_date As DateTime
                Dim i, j, k, intEmpId, intDays_Work, X, Y, Z, z1, p, X1, X2, Day_status, int_Shift As Integer

                Dim intMinPresent As Integer
                Dim str_Condition As String
                Dim dtDataCheck As DataTable

                Dim strTableArr1 As String
                Dim dt_Start_month As DateTime
                Dim strTbl_empgrp, str_Table, strTbl_AttPunch, strTbl_Curr_Shift, strTbl_Shift, strTbl_DefaultShift, strTbl_PunchX, strTbl_PunchY, strTbl_PunchY1, strTbl_PunchY2, strTbl_PunchY3, strTbl_PunchFinal, str_Hday_table, strtempTable, str_Punch_Tag, strInTable, strOutTable, strTbl_In, strTbl_Out, strTbl_PresentAbsent, strTabl_Emp_Punch As String
                Dim dtTable As DataTable
                objDt = New DataTable
                objSpDt = New DataTable
                ' Together with the AddDays(1) after opening, the window ends at 23:59:59 on the
                ' day after dt_End. For example, dt_End at midnight of day D becomes D+1 23:59:59,
                ' so punches that close a night shift started on D are read.
                dt_End = dt_End.AddHours(23).AddMinutes(59).AddSeconds(59)

                Try
                    ObjConn.Open()
                    ObjTran = ObjConn.BeginTransaction

                    objCom.Connection = ObjConn
                    objCom.Transaction = ObjTran

                    ' The extra day is taken back off the @dt_End parameter further down, once
                    ' shifts have been matched.
                    dt_End = dt_End.AddDays(1)
                    ' Both parameters stay on objCom and are reused by every later command that
                    ' mentions @dt_Start or @dt_End.
                    objCom.Parameters.Add("@dt_Start", OleDbType.Date, 16).Value = dt_Start
                    objCom.Parameters.Add("@dt_End", OleDbType.Date, 16).Value = dt_End

                    ' Reads every punch of the listed employees in the window, ordered by employee
                    ' and then time. time_value comes from the employee's category row with
                    ' rule_id 1 and is used below as the duplicate gap in minutes. Each row starts
                    ' with tag 'N', Indate set to the punch's date, and shift_id 0.
                    objCom.CommandText = "SELECT T1.punch_month,T1.Emp_id,T1.Card_Number ,format(T1.Att_PunchDownDate,'yyyy/MM/dd') as Att_PunchDownDate , " & _
                        "  T1.att_punchrecdate,T1.Dev_Id,T1.Dev_Location,T1.Dev_Direction,T1.Punch_RawDate,T1.Dev_Verify,T1.Punch_Tag,T1.Aprved_Tag,T1.Apl_userid,T1.comp_id,T1.remarks,(select count(*) from tran_deviceattrec " & _
                        " where emp_id=T1.emp_id and att_punchrecdate<T1.att_punchrecdate ) as row,e.time_value,'N' as tag,cdate(format(T1.att_punchrecdate,'yyyy/MM/dd')) as Indate,0 as shift_id " & _
                        " FROM  ((tran_deviceattrec T1 inner join employees d on T1.emp_id=d.employee_id ) inner join category_master_tra e on (e.id=d.category_id and  e.rule_id=1)) " & _
                        " where T1.dev_id>'0' and T1.comp_id>0 and T1.emp_id in (select * from " & strEmpId & ") and cdate(T1.att_punchrecdate) between cdate(@dt_Start) and   cdate(@dt_End) " & _
                        " order by T1.emp_id,T1.att_punchrecdate"
                    ' InitializeDataAdapter prepares the shared AccessDataAdapter for objCom. The
                    ' same pair of calls is used for every read in this function.
                    InitializeDataAdapter(objCom, "ACCESS")
                    AccessDataAdapter.Fill(objDt)
                    ' objSpDt is a row-for-row copy, so index Z addresses the same punch in both
                    ' tables. objDt is only read, and objSpDt receives the tags.
                    objSpDt = objDt.Copy()
                    dtTable = New DataTable
                    dtTable = objDt.DefaultView.ToTable(True, "Emp_id") ''Get Distinct Emp_id

                    ' For each distinct employee, each of their punches acts in turn as an anchor.
                    ' Later punches of that employee that come less than time_value minutes after
                    ' an anchor still tagged 'N' are tagged 'D'. Example with time_value 5 and
                    ' punches at 09:00, 09:03 and 09:07: 09:00 tags 09:03 as 'D', 09:03 is then
                    ' skipped as an anchor, and 09:07 is 7 minutes after 09:00 so it stays 'N'.
                    For X = 0 To dtTable.Rows.Count - 1
                        intEmpId = dtTable.Rows(X).Item(0)
                        For Z = 0 To objDt.Rows.Count - 1
                            If intEmpId = objDt.Rows(Z)("Emp_id") Then

                                dt_Start_month = objDt.Rows(Z)("Indate")
                                ' The Indate is formatted into a DataTable expression and compared
                                ' through Convert, so the filter selects the rows whose Indate
                                ' equals this punch's date.
                                str_Condition = String.Format("Convert([Indate],'System.DateTime') = '{0}'", (dt_Start_month))

                                ' Counts this employee's punches on the same Indate. A lone punch
                                ' for the day is never tagged as a duplicate.
                                intMinPresent = objDt.Compute("count(att_punchrecdate)", "" & str_Condition & " and emp_id=" & intEmpId.ToString & "")

                                X1 = 0
                                If intMinPresent = 1 Then
                                    objSpDt.Rows(Z)("Tag") = "N"
                                Else
                                    dt_date = IIf(IsDBNull(objDt.Rows(Z)("att_punchrecdate")) = True, 0, objDt.Rows(Z)("att_punchrecdate"))

                                    str_Punch_Tag = objSpDt.Rows(Z)("Tag")
                                    ' The gap in minutes below which a later punch counts as a
                                    ' repeat of this anchor.
                                    X1 = objDt.Rows(Z)("time_value")
                                    p = 0
                                    ' Rows already tagged 'D' are not used as anchors. A run of
                                    ' close punches is therefore measured from its first kept
                                    ' punch, not chained from one repeat to the next.
                                    If str_Punch_Tag = "N" Then
                                        ' The scan runs to the end of the table, past the anchor's
                                        ' day. A punch on another day is tagged only if it is
                                        ' still within X1 minutes of the anchor.
                                        For p = Z To objDt.Rows.Count - 1
                                            If intEmpId = objDt.Rows(p)("Emp_id") Then
                                                dt_MisSingdate = objDt.Rows(p).Item("att_punchrecdate")
                                                z1 = DateDiff(DateInterval.Minute, dt_date, dt_MisSingdate)
                                                ' The anchor itself is skipped. DateDiff counts
                                                ' minute boundaries, so a punch in the same clock
                                                ' minute gives 0 and is tagged 'D'.
                                                If p <> Z Then
                                                    If z1 < X1 Then
                                                        objSpDt.Rows(p).Item("Tag") = "D"
                                                    End If

                                                End If

                                            End If
                                        Next
                                    End If

                                End If
                            End If

                        Next

                    Next

                    ' Only rows still tagged 'N' stay visible in the default view, and it is this
                    ' view, not the whole table, that is bulk inserted below.
                    objSpDt.DefaultView.RowFilter = "Tag='N'"

                    strInTable = Create_RandomTableName() & "_emppunchdtlA"
                    ' The helper columns are removed so the copied rows match strInTable's
                    ' columns.
                    objSpDt.Columns.Remove("tag")
                    objSpDt.Columns.Remove("time_value")
                    objSpDt.Columns.Remove("row")
                    ' SELECT INTO with the never-true 1=2 creates strInTable with the punch
                    ' columns and no rows. BlukInsert_Table then fills it with the kept punches.
                    objCom.CommandText = "SELECT T1.punch_month,T1.Emp_id,T1.Card_Number ,format(T1.Att_PunchDownDate,'yyyy/MM/dd') as Att_PunchDownDate , " & _
                                          "  T1.att_punchrecdate,T1.Dev_Id,T1.Dev_Location,T1.Dev_Direction,T1.Punch_RawDate,T1.Dev_Verify,T1.Punch_Tag,T1.Aprved_Tag,T1.Apl_userid,T1.comp_id,T1.remarks,cdate(format(T1.att_punchrecdate,'yyyy/MM/dd')) as Indate,0 as shift_id into " & strInTable & _
                                          " FROM  tran_deviceattrec T1  where 1=2"
                    objCom.ExecuteNonQuery()

                    BlukInsert_Table(ObjConn, objCom, objSpDt.DefaultView.ToTable, strInTable, "ACCESS", "")

                    '  ##############################################
                    '  Start For Update Current Shift Emp wise
                    '  ##############################################

                    strTbl_Curr_Shift = Create_RandomTableName() & "_emp_shift_schedule"

                    ' Builds the scheduled night-shift windows (shift_status 'N') for each
                    ' employee and schedule day. A window opens the rule 17 category value, in
                    ' hours, before shift_start on month_date. It closes the rule 18 value, in
                    ' hours, after shift_end on the next day. Example: a 22:00–06:00 shift with
                    ' values 2 and 3 gives a window from 20:00 on day D to 09:00 on D+1.
                    objCom.CommandText = "select a.employee_id,a.curr_shift_id,dateadd('h',-d.time_value,format([a.month_date],'short Date') &' ' & format([b.shift_start],'Short Time'))  as InTime, " & _
                        "dateadd('h',e.time_value,iif(b.shift_status='N',dateadd('d',1,a.month_date), a.month_date) &' ' & format(b.shift_end,'Short Time') )  as outTime into " & strTbl_Curr_Shift & " " & _
                        " from ((((emp_shift_schedule a inner join shift_master b on (a.curr_shift_id=b.id and b.shift_status='N')) inner join employees c on c.employee_id=a.employee_id) inner " & _
                        "join category_master_tra d on (d.id=c.category_id and d.rule_id =17)) inner join category_master_tra e on (e.id=c.category_id and e.rule_id =18)) " & _
                        "where cdate(a.month_date) between cdate(@dt_Start)  and cdate(@dt_End) and a.employee_id in (select * from " & strEmpId & ")"
                    objCom.ExecuteNonQuery()

                    ' A punch inside a night window takes that shift id, and its Indate becomes
                    ' the window's opening date. A 02:00 punch on D+1 is therefore counted as a
                    ' day-D punch.
                    objCom.CommandText = "UPDATE  " & strInTable & " INNER JOIN  " & strTbl_Curr_Shift & "   ON( [" & strInTable & "].[emp_id] = [" & strTbl_Curr_Shift & "].[employee_id] " & _
                        " and  cdate([" & strInTable & "].[att_punchrecdate]) between [" & strTbl_Curr_Shift & "].[intime] and [" & strTbl_Curr_Shift & "].[outtime] ) SET " & _
                        "[" & strInTable & "].[shift_id]  = [" & strTbl_Curr_Shift & "].[curr_shift_id] ,[" & strInTable & "].[indate]= cdate(format([" & strTbl_Curr_Shift & "].[intime ],'yyyy/MM/dd')) "
                    objCom.ExecuteNonQuery()

                    ' Scheduled day shifts (shift_status 'D') are matched on the working date
                    ' alone. This runs after the night-shift update, so it overwrites the shift of
                    ' any punch whose Indate has a scheduled day shift.
                    objCom.CommandText = "UPDATE ((  " & strInTable & " INNER JOIN  emp_shift_schedule   ON( [" & strInTable & "].[emp_id] = [emp_shift_schedule].[employee_id] " & _
                        " and  cdate([" & strInTable & "].[indate]) = [emp_shift_schedule].[month_date]  ) ) inner join shift_master on( [shift_master].[id]= [emp_shift_schedule].[curr_shift_id] " & _
                        " and [shift_master].[shift_status]='D' )) SET " & _
                        "[" & strInTable & "].[shift_id]  =[emp_shift_schedule].[curr_shift_id]"
                    objCom.ExecuteNonQuery()

                    strTbl_Shift = Create_RandomTableName() & "_ShiftDays"

                    ' For Get Start shift Days
                    objCom.CommandText = "create table  " & strTbl_Shift & "([Days] datetime) "
                    objCom.ExecuteNonQuery()

                    ' strTbl_Shift has a single Days column, which Month_Calender is given to fill
                    ' for the dt_Start to dt_End range. Its rows are cross-joined below.
                    Month_Calender(ObjConn, objCom, dt_Start, dt_End, strTbl_Shift, "Days", "Y")

                    strTbl_DefaultShift = Create_RandomTableName() & "_default_Shift"
                    ' Applies the same night-window rule as the schedule, but to each employee's
                    ' default shift in employees.shift_id. Crossing it with every calendar day
                    ' gives each day a window even when there is no schedule entry.
                    objCom.CommandText = "select * into " & strTbl_DefaultShift & "  from (select dateadd('h',-D.time_value,format([a.days],'short Date') &' ' & format([D.shift_start],'Short Time'))  as InTime, " & _
                                "dateadd('h',D.time_valueN,iif(D.shift_status='N',dateadd('d',1,a.days), a.days) &' ' & format(D.shift_end,'Short Time') )  as outTime,D.employee_id,D.shift_id " & _
                                " from (select  d.time_value as time_value,e.time_value as time_valueN,c.shift_start as shift_start,c.shift_end,c.shift_status,b.employee_id,b.shift_id " & _
                                " from ((( employees b inner join shift_master c on (b.shift_id=c.id and c.shift_status='N')) inner join  category_master_tra d on (d.id=b.category_id and d.rule_id =17)) " & _
                                " inner join category_master_tra e on (e.id=b.category_id and e.rule_id =18)) where b.employee_id in (select * from " & strEmpId & ") ) as D," & strTbl_Shift & "  a order by  D.employee_id,a.days ) as res"

                    objCom.ExecuteNonQuery()

                    ' Only punches still without a shift (0 or null) take the default night shift,
                    ' so the scheduled shifts set above are kept. Indate again moves to the
                    ' window's opening date.
                    objCom.CommandText = "update  " & strInTable & "  inner join " & strTbl_DefaultShift & "  on ([" & strTbl_DefaultShift & "].[employee_id]=[" & strInTable & "].[emp_id] and ( [" & strInTable & "].[shift_id]=0 or [" & strInTable & "].[shift_id] is null ) and [" & strInTable & "].[att_punchrecdate] between cdate([" & strTbl_DefaultShift & "].[intime]) and cdate([" & strTbl_DefaultShift & "].[outtime]) )  set [" & strInTable & "].[shift_id]=[" & strTbl_DefaultShift & "].[shift_id] ,[" & strInTable & "].[indate]=format([" & strTbl_DefaultShift & "].[Intime],'Short Date') "

                    objCom.ExecuteNonQuery()

                    ' Applies the employee's default day shift to punches still unassigned, but
                    ' only when the employee has no schedule row for that Indate.
                    objCom.CommandText = "update (( " & strInTable & "  inner join employees on ([employees].[employee_id]=[" & strInTable & "].[emp_id] and [" & strInTable & "].[shift_id]=0 or [" & strInTable & "].[shift_id] is null ))  inner join shift_master on ([shift_master].[id]=[employees].[shift_id] and [shift_master].[shift_status]='D'))  set [" & strInTable & "].[shift_id]=[employees].[shift_id] where (select count(curr_shift_id) from emp_shift_schedule where employee_id=[" & strInTable & "].[emp_id]  and    cdate([emp_shift_schedule].[month_date])=cdate([" & strInTable & "].[indate]))=0  "
                    objCom.ExecuteNonQuery()

                    ' Where the schedule row for the Indate has curr_shift_id 1001 or 1002, the
                    ' punch takes the employee's default shift_id.
                    objCom.CommandText = "update ((" & strInTable & "  inner join employees on ([employees].[employee_id]=[" & strInTable & "].[emp_id] and [" & strInTable & "].[shift_id]=0 or [" & strInTable & "].[shift_id] is null ))  inner join emp_shift_schedule on ([emp_shift_schedule].[employee_id]=[" & strInTable & "].[emp_id] and cdate([" & strInTable & "].[indate])=cdate([emp_shift_schedule].[month_date]) and [emp_shift_schedule].[curr_shift_id] in (1001,1002)))  set  [" & strInTable & "].[shift_id]=[employees].[shift_id] "
                    objCom.ExecuteNonQuery()

                    strOutTable = Create_RandomTableName() & "_emppunchdtl"

                    ' Punches that ended up with no shift are left out of every later table.
                    objCom.CommandText = "select *,0 as row_order into " & strOutTable & " from " & strInTable & " where shift_id>0  "
                    objCom.ExecuteNonQuery()

                    ' Each employee-day with an odd number of punches gets one extra row built
                    ' from column-wise maxima. Its time therefore equals the day's last punch, and
                    ' it is marked 'Manual' with Aprved_Tag 'A'. Example: punches at 09:00, 13:00
                    ' and 18:00 gain a fourth row at 18:00, leaving two in/out pairs. Each max is
                    ' taken separately, so the added row's device and other fields need not come
                    ' from one punch.
                    objCom.CommandText = "insert into  " & strOutTable & "  (emp_id,punch_month,Indate,Att_punchrecdate,Dev_id,Punch_RawDate,punch_tag,Aprved_tag,card_number,comp_id," & _
                                       "dev_location,apl_userid,Att_Punchdowndate,dev_direction,dev_verify,shift_id,remarks,row_order) select distinct a.Emp_id,max(a.punch_month) as punch_month ,a.Indate, " & _
                                       "max(a.att_punchrecdate) as att_punchrecdate ,max(a.Dev_id) as Dev_id,max(a.Punch_RawDate) as Punch_RawDate,'Manual' as punch_tag,'A' as Aprved_Tag," & _
                                       "max(a.card_number) as card_number,0 as comp_id,max(a.dev_location) as dev_location,max(a.apl_userid) as apl_userid ," & _
                                       "max(a.att_punchdowndate) as att_punchdowndate ,max(a.dev_direction) as dev_direction ,max(a.dev_verify) as Dev_verify,max(shift_id) as shift_id," & _
                                       "'' as remarks,0 as row_order " & _
                                       "from  " & strOutTable & "  a GROUP BY  a.Indate,a.emp_id having COUNT(a.Indate) mod 2=1 ORDER BY max(a.att_punchrecdate) "

                    objCom.ExecuteNonQuery()

                    '##############################
                    ' Update Company id
                    '##############################
                    objCom.CommandText = "update " & strOutTable & " inner join employees on [employees].[employee_id]=[" & strOutTable & "].[emp_id] set [" & strOutTable & "].[comp_id] =[employees].[comp_id]"
                    ' comp_id is reset from employees for every row, which replaces the 0 given to
                    ' the padded rows.
                    objCom.ExecuteNonQuery()

                    objCom.CommandText = "select * from " & strOutTable & " order by emp_id, att_punchrecdate"
                    InitializeDataAdapter(objCom, "ACCESS")
                    objSpDt = New DataTable
                    AccessDataAdapter.Fill(objSpDt)
                    X2 = 0
                    ' Numbers each employee's rows 1, 2, 3 and so on across the whole range in
                    ' time order. X2 counts within the current employee and resets when the next
                    ' row belongs to someone else. Example: three rows for one employee get 1, 2
                    ' and 3. The third takes X2 + 1 because the following row differs, and the
                    ' last row in the table also takes X2 + 1.
                    For k = 0 To objSpDt.Rows.Count - 1
                        intEmpId = objSpDt.Rows(k)("emp_id")
                        If k = objSpDt.Rows.Count - 1 Then
                            objSpDt.Rows(k)("row_order") = X2 + 1
                        Else
                            If intEmpId = objSpDt.Rows(k + 1)("emp_id") Then
                                X2 = X2 + 1
                                objSpDt.Rows(k)("row_order") = X2
                            Else
                                objSpDt.Rows(k)("row_order") = X2 + 1
                                X2 = 0
                            End If

                        End If

                    Next

                    ' Writes the numbered rows back so strOutTable carries row_order for the SQL
                    ' steps that follow.
                    BlukInsert_Table(ObjConn, objCom, objSpDt, strOutTable, "ACCESS", "")

                    strTbl_PunchX = Create_RandomTableName() & "_punchrec"

                    ' sno counts the employee's rows on the same Indate whose row_order is at most
                    ' this row's, giving the punch's 1-based position within its working date.
                    ' Only rows whose shift_id exists in shift_master are carried over.
                    objCom.CommandText = "select *, (select count(*) from  " & strOutTable & " s where cdate(s.indate)=cdate(BB.indate) and row_order<=a.row_order and emp_id=a.emp_id   ) as sno into " & strTbl_PunchX & "  from " & _
                            "(select a.*,'' as punch_status from  " & strOutTable & " a inner join shift_master b on a.shift_id=b.id) as BB  order by a.emp_id,a.row_order,a.att_punchrecdate"

                    objCom.ExecuteNonQuery()

                    ' An odd row_order becomes 'I' and an even one 'O'. Every employee-day was
                    ' padded to an even count, so the alternation starts again with 'I' on each
                    ' day, as long as that day's punches are contiguous in time.
                    objCom.CommandText = "update " & strTbl_PunchX & " set punch_status=iif(row_order mod 2=1 ,'I' , 'O' ) "
                    objCom.ExecuteNonQuery()

                    ' Rows with no Indate cannot be paired by day, so they are removed.
                    objCom.CommandText = "delete from " & strTbl_PunchX & " where indate is null"
                    objCom.ExecuteNonQuery()

                    strTbl_PunchY2 = Create_RandomTableName() & "_punch_data"

                    ' Pairs each 'I' punch with the 'O' punch at the next sno for the same
                    ' employee and Indate. An 'I' punch with no such partner gets its own time as
                    ' out_time, which gives a zero-minute pair below.
                    objCom.CommandText = "select distinct  a.emp_id,a.punch_month,a.indate,a.att_punchrecdate as  enter_time," & _
                        "iif(isnull(c.att_punchrecdate),a.att_punchrecdate,c.att_punchrecdate) as  out_time,a.dev_id,a.punch_tag,a.aprved_tag,a.card_number,a.comp_id," & _
                        "a.dev_location,a.apl_userid,a.att_punchdowndate,a.dev_direction,a.dev_verify,a.punch_rawdate,a.sno,a.row_order,a.shift_id,a.remarks into  " & strTbl_PunchY2 & " from (( " & _
                            strTbl_PunchX & " a inner join  " & strTbl_PunchX & " b on (a.emp_id=b.emp_id and a.indate=b.indate and a.punch_status='I' and a.sno=b.sno)) left  join  " & _
                            strTbl_PunchX & " c on (a.emp_id=c.emp_id and a.indate=c.indate and c.punch_status='O' and c.sno=(a.sno+1)))  order by a.emp_id,a.indate "

                    objCom.ExecuteNonQuery()
                    strTbl_PunchY = Create_RandomTableName() & "_emppunch"
                    ' Adds the pair length in minutes and the employee's shift, holiday and leave
                    ' groups. The 1005, 'Full Day' and zero columns are filled with fixed initial
                    ' values.
                    objCom.CommandText = "select distinct a.*,DATEDIFF('n',a.enter_time,a.out_time) as Total_Minute,1005 as I_half,1005 as II_half,1005 as Work_status," & _
                        " DATEDIFF('n',a.enter_time,a.out_time) as Total_Min,b.shift_groupid,b.holiday_group,b.leave_group,1005 as work_id,'Full Day' as day_status," & _
                        "0 as shift_late_minute,0 as shift_early_dep_minute,0 as ot_minute into " & strTbl_PunchY & "  from " & strTbl_PunchY2 & " a inner join  employees b on a.emp_id=b.employee_id  order by a.emp_id,enter_time "

                    objCom.ExecuteNonQuery()

                    ' Restores @dt_End to dt_End plus 23:59:59, so the range filters from here on
                    ' use the requested end date rather than the extra day read for night shifts.
                    objCom.Parameters("@dt_End").Value = dt_End.AddDays(-1)
                    ' Pairs whose out time comes before the in time are dropped.
                    objCom.CommandText = "delete from " & strTbl_PunchY & " where total_minute<0 "
                    objCom.ExecuteNonQuery()

                    objCom.CommandText = "update " & strTbl_PunchY & " set total_minute=0 where work_status=1007  "
                    objCom.ExecuteNonQuery()

                    ' total_min is recomputed from the pair times on every row.
                    objCom.CommandText = "update " & strTbl_PunchY & " set  total_min=datediff('n',enter_time,out_time)"
                    objCom.ExecuteNonQuery()

                    ' Drops punches whose working date lies outside the requested range, including
                    ' those from the extra day that were read only to close night shifts.
                    objCom.CommandText = "delete from " & strTbl_PunchX & " where  cdate(indate)< cdate(@dt_Start) or cdate(indate)> cdate(@dt_End) "
                    objCom.ExecuteNonQuery()

                    strTbl_PresentAbsent = Create_RandomTableName() & "_All_Punch_A"

                    ' Report 1 keeps punches on employee-days that have at least one zero-minute
                    ' pair. Such a pair is either an unmatched in punch or an in and out within
                    ' the same clock minute.
                    If intRepType = 1 Then

                        ' Employees qualify when left_date equals the query's fixed literal or
                        ' falls on or after the first of the start month, and join_date is on or
                        ' before the last day of the end month. DateSerial with day 0 of the
                        ' following month yields that last day; for example, an end date in
                        ' February gives the last day of February.
                        objCom.CommandText = "select distinct a.employee_code as [Employee Code], a.card_no as  [Card No], trim(a.employee_fname) &' '& trim(iif(isnull(a.employee_lname),'',a.employee_lname)) as [Employee Name],f.name as [Branch], g.name as [Department], h.name as [Designation]," & _
                                            "a.machine_no as [Machine No],a.employee_id,i.company_nm as [Company Name],b.att_punchrecdate,cdate(d.indate) as Punch_Date," & _
                                            "iif(isnull(b.punch_tag),'',b.punch_tag) as punch_from,Switch(iif(isnull(b.aprved_tag),'',b.aprved_tag)='A' ,'Added', iif(isnull(b.aprved_tag),'',b.aprved_tag)= 'U' ,'Updated', " & _
                            "iif(isnull(b.aprved_tag),'',b.aprved_tag)= 'D', 'Device',True, '')  as aprved_tag,Switch(iif(isnull(b.punch_tag),0,b.punch_tag)='Device',1,True,0) as punch_tag, " & _
                            "iif(isnull(e.disp_name),'',e.disp_name) as shift,format([e.shift_start],'short time') as in_time,format([e.shift_end],'short time') as out_time,b.remarks,b.dev_id  into " & strTbl_PresentAbsent & " from ((((((((employees a inner join branch_master f on a.branch_id=f.id) " & _
                                            "inner join emp_common_master g on (a.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (a.designation_id=h.id and h.tag_type='designation')) " & _
                                            "inner join company_detail i on (a.comp_id=i.id))  inner join " & strInTable & "  b on (a.employee_id=b.emp_id and ((cdate(a.left_date)=cdate('01/01/1900') or  " & _
                                            "(cdate(a.left_date) >= DateSerial(Year(cdate(@dt_Start)), Month(cdate(@dt_Start)), 1))) and  (a.join_date<=DateSerial(Year(cdate(@dt_End)), Month(cdate(@dt_End)) + 1, 0))))) inner join " & strTbl_PunchY & "  c on (b.emp_id=c.emp_id and c.total_minute=0)) inner join " & strTbl_PunchX & " d on (a.employee_id=d.emp_id)) inner join shift_master e on (d.shift_id=e.id and cdate(d.indate) between cdate(@dt_Start) and cdate(@dt_End))) where b.att_punchrecdate=d.att_punchrecdate and c.indate=d.indate"

                    ElseIf intRepType = 0 Then
                        ' Report 0 lists every remaining punch of a qualifying employee, without
                        ' consulting the pair table.
                        objCom.CommandText = "select distinct a.employee_code as [Employee Code], a.card_no as  [Card No], trim(a.employee_fname) &' '& trim(iif(isnull(a.employee_lname),'',a.employee_lname)) as [Employee Name],f.name as [Branch], g.name as [Department], h.name as [Designation],a.machine_no as [Machine No],a.employee_id,i.company_nm as [Company Name],b.att_punchrecdate,cdate(d.indate) as Punch_Date,iif(isnull(b.punch_tag),'',b.punch_tag) as punch_from,Switch(iif(isnull(b.aprved_tag),'',b.aprved_tag)='A' ,'Added', iif(isnull(b.aprved_tag),'',b.aprved_tag)= 'U' ,'Updated', iif(isnull(b.aprved_tag),'',b.aprved_tag)= 'D', 'Device',True, '')  as aprved_tag,Switch(iif(isnull(b.punch_tag),0,b.punch_tag)='Device',1,True,0) as punch_tag, iif(isnull(e.disp_name),'',e.disp_name) as shift,format([e.shift_start],'short time') as in_time,format([e.shift_end],'short time') as out_time,b.remarks,b.dev_id  into " & strTbl_PresentAbsent & " from (((((((employees a inner join branch_master f on a.branch_id=f.id) inner join emp_common_master g on (a.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (a.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on (a.comp_id=i.id))  inner join " & strInTable & "  b on (a.employee_id=b.emp_id and ((cdate(a.left_date)=cdate('01/01/1900') or  (cdate(a.left_date) >= DateSerial(Year(cdate(@dt_Start)), Month(cdate(@dt_Start)), 1))) and  (a.join_date<=DateSerial(Year(cdate(@dt_End)), Month(cdate(@dt_End)) + 1, 0))))) inner join " & strTbl_PunchX & " d on (a.employee_id=d.emp_id)) inner join shift_master e on (d.shift_id=e.id and cdate(d.indate) between cdate(@dt_Start) and cdate(@dt_End))) where b.att_punchrecdate=d.att_punchrecdate"

                    ElseIf intRepType = 2 Then

                        ' Report 2 first removes every pair on an employee-day that has a
                        ' zero-minute pair. The select then keeps punches only on employee-days
                        ' that still have pairs, so only fully paired days remain.
                        objCom.CommandText = "delete from " & strTbl_PunchY & " as a where indate in (select indate from " & strTbl_PunchY & " where emp_id=a.emp_id and indate=a.indate and total_minute=0)"
                        objCom.ExecuteNonQuery()

                        objCom.CommandText = "select distinct a.employee_code as [Employee Code], a.card_no as  [Card No], trim(a.employee_fname) &' '& trim(iif(isnull(a.employee_lname),'',a.employee_lname)) as [Employee Name],f.name as [Branch], g.name as [Department], h.name as [Designation],a.machine_no as [Machine No],a.employee_id,i.company_nm as [Company Name],b.att_punchrecdate,cdate(d.indate) as Punch_Date,iif(isnull(b.punch_tag),'',b.punch_tag) as punch_from,Switch(iif(isnull(b.aprved_tag),'',b.aprved_tag)='A' ,'Added', iif(isnull(b.aprved_tag),'',b.aprved_tag)= 'U' ,'Updated', iif(isnull(b.aprved_tag),'',b.aprved_tag)= 'D', 'Device',True, '')  as aprved_tag,Switch(iif(isnull(b.punch_tag),0,b.punch_tag)='Device',1,True,0) as punch_tag, iif(isnull(e.disp_name),'',e.disp_name) as shift,format([e.shift_start],'short time') as in_time,format([e.shift_end],'short time') as out_time,b.remarks,b.dev_id  into " & strTbl_PresentAbsent & " from ((((((((employees a inner join branch_master f on a.branch_id=f.id) inner join emp_common_master g on (a.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (a.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on (a.comp_id=i.id))  inner join " & strInTable & "  b on (a.employee_id=b.emp_id and ((cdate(a.left_date)=cdate('01/01/1900') or  (cdate(a.left_date) >= DateSerial(Year(cdate(@dt_Start)), Month(cdate(@dt_Start)), 1))) and  (a.join_date<=DateSerial(Year(cdate(@dt_End)), Month(cdate(@dt_End)) + 1, 0))))) inner join " & strTbl_PunchY & "  c on (b.emp_id=c.emp_id)) inner join " & strTbl_PunchX & " d on (a.employee_id=d.emp_id)) inner join shift_master e on (d.shift_id=e.id and cdate(d.indate) between cdate(@dt_Start) and cdate(@dt_End))) where b.att_punchrecdate=d.att_punchrecdate and c.indate=d.indate"
                    End If

                    ' Any intRepType other than 0, 1 or 2 leaves CommandText on the previous
                    ' delete, so that delete runs again and strTbl_PresentAbsent is never created.
                    ' The select from it further down then raises an exception, which lands in the
                    ' Catch.
                    objCom.ExecuteNonQuery()

                    strTbl_PunchFinal = Create_RandomTableName() & "_All_Punch"

                    ' The left joins keep every report row even when there is no stored punch
                    ' image or employee photo. A missing temperature is shown as 0.00.
                    objCom.CommandText = "Select a.*,b.punch_img as punch_img, " & _
                        "c.img_data as emp_img,iif(isnull(b.Temperature),0.00,b.Temperature) as Temperature into " & strTbl_PunchFinal & " from ((" & _
                        strTbl_PresentAbsent & " a left join tran_deviceattrec b on (a.employee_id=b.emp_id and a.att_punchrecdate=b.att_punchrecdate)) left join tbl_image c on " & _
                        "(a.employee_id=c.emp_id and c.img_tag='Employee_Photo'))"
                    objCom.ExecuteNonQuery()

                    ' The four branches cover the combinations of an empty or given device code
                    ' and punch tag. The device code is quoted with its apostrophes doubled. The
                    ' punch tag goes through Val and CLng, so non-numeric text becomes 0. It is
                    ' compared with the report's punch_tag, which is 1 for 'Device' punches and 0
                    ' otherwise.
                    If strDevice_Code.Trim.Length > 0 And strPunchTag.Trim.Length > 0 Then
                        ' Row_num left-pads numeric employee codes with zeros to 49 characters so
                        ' they sort by value as text. For example, '9' and '12' become ...0009 and
                        ' ...0012, which puts 9 first. Other codes sort as trimmed text. Rows with
                        ' employee_id 0 or less are excluded.
                        objCom.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & strTbl_PunchFinal & " where employee_id > 0  and dev_id = '" & strDevice_Code.Replace("'", "''") & "' and punch_tag=" & CLng(Val(strPunchTag)) & " order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])),att_punchrecdate"
                    ElseIf strDevice_Code.Trim.Length = 0 And strPunchTag.Trim.Length > 0 Then
                        objCom.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & strTbl_PunchFinal & " where employee_id > 0  and punch_tag=" & CLng(Val(strPunchTag)) & " order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])),att_punchrecdate"
                    ElseIf strDevice_Code.Trim.Length > 0 And strPunchTag.Trim.Length = 0 Then
                        objCom.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & strTbl_PunchFinal & " where employee_id > 0  and dev_id = '" & strDevice_Code.Replace("'", "''") & "' order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])),att_punchrecdate"
                    Else
                        objCom.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])) as Row_num from " & strTbl_PunchFinal & " where employee_id > 0  order by Punch_Date,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') & [Employee Code],49),trim([employee code])),att_punchrecdate"
                    End If
                    InitializeDataAdapter(objCom, "ACCESS")
                    ' Present_Absent is the only table this function adds to objDs.
                    AccessDataAdapter.Fill(objDs, "Present_Absent")

                Catch ex As Exception
                    ' ObjTran is cleared after the rollback so the Finally block does not roll
                    ' back a second time.
                    If ObjTran IsNot Nothing Then ObjTran.Rollback()
                    ObjTran = Nothing
                    MsgBox(ex.Message)
                Finally
                    ' Rollback runs on success too, here or in the Catch above; the result is
                    ' already in objDs by then.
                    If ObjTran IsNot Nothing Then ObjTran.Rollback()
                    ' Drop_Table receives the connection string and the caller's employee-id table
                    ' name, and runs on success and failure alike.
                    Drop_Table(connectionString, strEmpId)
                End Try
            End Using
        Catch ex As Exception
            ' Catches failures outside the inner block, such as building the DataSet or disposing
            ' the connection. The message is shown and the DataSet is still returned.
            MsgBox(ex.Message)
        End Try

        ' A DataSet is returned on every path. A failure before the final fill leaves it without a
        ' Present_Absent table.
        Return objDs

    End Function


#End Region

End Module
