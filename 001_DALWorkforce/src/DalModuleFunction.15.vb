' Loads door-reader punches and works out per-employee leave figures in an Access database over
' OleDb. Each function runs all its Jet SQL inside one transaction on its own connection. The
' import copies staged punches through two rebuilt work tables into Tran_DeviceAttRec and commits.
' The two leave functions build intermediate tables with SELECT INTO. They read the last table
' into a DataSet table named Master_info through InitializeDataAdapter and AccessDataAdapter, then
' roll back so nothing they wrote is kept.
Imports System.Data.OleDb
Imports Oracle.DataAccess.Client

Partial Module DalModuleFunction
#Region "Public Function"

    ''' <summary>
    ''' Returns True only after the commit. On any exception it rolls back and falls out of the
    ''' Function, which yields the Boolean default False.
    ''' </summary>
    Public Function sp_ImportUHF_Data(ByVal connectionString As String, Optional ByVal strDbType As String = "ACCESS") As Boolean
        Using cn As New System.Data.OleDb.OleDbConnection(connectionString)
            Dim cmd As New System.Data.OleDb.OleDbCommand
            Dim trans As OleDbTransaction
            Dim strDeviceId As String
            cmd.Connection = cn
            Try
                cn.Open()
                trans = cn.BeginTransaction()
                cmd.Connection = cn
                cmd.Transaction = trans
                cmd.CommandText = "select max(Dev_Code) from device_info"
                ' Every staged punch is stamped with the highest Dev_Code, so the later join to
                ' Device_info gives all imported rows that one device's location and direction.
                strDeviceId = cmd.ExecuteScalar()

                cmd.CommandText = "update tmpDoorImport set Device_id='" & strDeviceId & "' "
                cmd.ExecuteNonQuery()

                ' Both work tables are dropped first because SELECT INTO fails when its target
                ' table already exists.
                If TableExist("tmpDoorImportTmp", cn) = True Then
                    cmd.CommandText = "drop table tmpDoorImportTmp"
                    cmd.ExecuteNonQuery()
                End If
                ' clng then cstr turns card numbers into plain digits so they match
                ' employees.card_no as text, e.g. ' 00012345' becomes '12345'. Rows whose numeric
                ' card value is above 99999999 are left out.
                cmd.CommandText = "select sno,cstr(clng(card_no)) as Card_No,Punch_Time,Device_id into tmpDoorImportTmp from tmpdoorimport where clng(card_no)<=99999999 "
                cmd.ExecuteNonQuery()

                If TableExist("Tran_DeviceAttRecTmp", cn) = True Then
                    cmd.CommandText = "drop table Tran_DeviceAttRecTmp"
                    cmd.ExecuteNonQuery()
                End If
                ' WHERE 1=2 copies the column layout of Tran_DeviceAttRec with no rows, giving an
                ' empty table to insert into.
                cmd.CommandText = "select Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id into Tran_DeviceAttRecTmp from Tran_DeviceAttRec where 1=2"
                cmd.ExecuteNonQuery()

                Dim strSql_insert_Tran_DeviceAttRecTmp As String = ""
                ' Only punches whose card matches an employee and whose device id matches
                ' Device_info get through the inner joins. Punch_month and Att_PunchDownDate take
                ' today's date, and the verify, tag and approval columns are fixed text. A null
                ' company falls back to the highest company_detail id.
                strSql_insert_Tran_DeviceAttRecTmp = "insert into Tran_DeviceAttRecTmp select cdate(format(date(),'Short Date')) as Punch_month,iif(isnull(a.employee_id),0,a.employee_id) as Emp_id,trim(b.card_no) as Card_Number,date() as Att_PunchDownDate,cdate(b.Punch_time) as Att_PunchRecDate,c.Dev_Code as Dev_Id,c.Dev_Location,c.Dev_direction,cdate(b.Punch_time ) as Punch_RawDate,'FP' as Dev_Verify,'Device' as Punch_tag,'T' as Aprved_Tag,0 as apl_userid,iif(isnull(a.comp_id),(select max(id) from company_detail),a.comp_id) as comp_id  from (employees a inner join tmpDoorImportTmp b on a.card_no=b.Card_No) inner join Device_info c on b.Device_id=c.Dev_code"
                cmd.CommandText = strSql_insert_Tran_DeviceAttRecTmp
                cmd.ExecuteNonQuery()

                ' Duplicates are found by joining card, punch time and device as text, so a punch
                ' already stored with the same three values is skipped.
                cmd.CommandText = "insert into Tran_DeviceAttRec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id) select * from Tran_DeviceAttRecTmp where cstr(Card_Number) & cstr(Att_PunchRecDate) & cstr(Dev_Id) not in (select cstr(Card_Number)& cstr(Att_PunchRecDate)& cstr(Dev_Id) from Tran_DeviceAttRec)"
                cmd.ExecuteNonQuery()
                trans.Commit()
                Return True
            Catch ex As Exception
                If trans IsNot Nothing Then trans.Rollback()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Builds the default leave rows for employee intOptId1 under leave group intGrpID, one per
    ''' leave type whose gender rule fits the employee, using the group's latest start_month.
    ''' Opening, balance and max allowed all start at total_alwd, and the counters start at zero.
    ''' </summary>
    Public Function SP_AssignLeave_Add(ByVal connectionString As String, ByVal intGrpID As Integer, ByVal strTag As String, Optional ByVal strDbType As String = "ACCESS", Optional ByVal intOptId1 As Integer = 0) As DataSet
        Dim dsLeaveInfo As New DataSet
        Using cn As New System.Data.OleDb.OleDbConnection(connectionString)
            Dim cmd As New System.Data.OleDb.OleDbCommand
            Dim trans As OleDbTransaction
            Try
                cn.Open()
                trans = cn.BeginTransaction()
                cmd.Connection = cn
                cmd.Transaction = trans
                ' The scratch table holds the group's latest start_month, so the main query picks
                ' only the newest definition rows.
                Dim strTempLeaveFrom As String = Create_RandomTableName() & "_leave_from"
                cmd.CommandText = "select id,max(start_month) as start_month into " & strTempLeaveFrom & " from leavegroup_master where id=" & intGrpID.ToString & " group by id "
                cmd.ExecuteNonQuery()
                ' for_year is the first day of the leave year that contains today. If today's
                ' month is before the start month, the previous calendar year is used: with an
                ' April start, a day in March gives April 1 of last year, while a day in May gives
                ' April 1 of this year.
                cmd.CommandText = "select " & intOptId1.ToString & " as employee_id,iif(isnull(a.id),0,a.id) as leave_group, iif(isnull(a.leave_id),0,a.leave_id) as leave_id,iif(isnull(b.disp_name),'',b.disp_name) as [name], iif(isnull(a.total_alwd),0,a.total_alwd) as max_alwd,iif(isnull(a.total_alwd),0,a.total_alwd) as opening,iif(isnull(a.total_alwd),0,a.total_alwd) as  balance,0 as carry_forward,cdate(cstr(switch( MONTH(Date())<month(a.year_start_month) , year(Date())-1,true,year(Date()) ) ) &'-' & cstr(month(a.year_start_month)) &'-01') as for_year,0 as Previous_Balance,0 as Already_Availed,0 as taken,0 as current_balance from ((( leavegroup_master a inner join emp_common_master b on (a.leave_id=b.id and b.tag_type='leavetype')) inner join " & strTempLeaveFrom & " d on (a.id=d.id and a.start_month=d.start_month) ) inner join employees e on ((a.Gender=e.gender or a.Gender='Both') and e.employee_id=" & intOptId1.ToString & ") ) where a.id=" & intGrpID.ToString & " order by a.leave_id"
                Call InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(dsLeaveInfo, "Master_info") 'filling the datset
                ' Rolling back instead of committing leaves the database without the scratch
                ' table, while the rows stay in the DataSet.
                trans.Rollback() 'rollback
                Return dsLeaveInfo
            Catch ex As OleDbException
                If trans IsNot Nothing Then trans.Rollback()
            End Try
        End Using
        Return dsLeaveInfo
    End Function

    ''' <summary>
    ''' Recomputes the leave position of employee intEmpID for one leave year through a chain of
    ''' scratch tables. The chain runs from day-level taken leave to totals, eligibility dates,
    ''' months worked, credited balance, encashment and cap, and ends in Master_info.
    ''' </summary>
    Public Function SP_AssignLeave_Modify(ByVal connectionString As String, ByVal intEmpID As Integer, ByVal strTag As String, Optional ByVal strDbType As String = "ACCESS", Optional ByVal intOptId1 As Integer = 0) As DataSet
        Dim trans As OleDbTransaction
        Dim dtStart As Date
        Dim dtEnd As Date
        Dim dtCurrentYear As Date
        Dim dsLeaveInfo As New DataSet
        Dim cn As New System.Data.OleDb.OleDbConnection(connectionString)
        Try
            Dim cmd As New System.Data.OleDb.OleDbCommand
            Dim strTempNum As String = Create_RandomTableName() & "_TempTBNum"
            Dim strDateTable As String = Create_RandomTableName() & "_DateTable"
            Dim strTempTaken As String = Create_RandomTableName() & "_TempTaken"
            Dim strEmpLeave As String = Create_RandomTableName() & "_EmpLeave"
            Dim strTempEmpLeaveDojX As String = Create_RandomTableName() & "_TempEmpLeaveDojX"
            Dim strTempEmpLeaveDoj As String = Create_RandomTableName() & "_TempEmpLeaveDoj"
            Dim strTempWorkingMonth As String = Create_RandomTableName() & "_TempWorkingMonth"
            Dim strTempOpening_1 As String = Create_RandomTableName() & "_TempOpening_1"
            Dim strTempOpening_2 As String = Create_RandomTableName() & "_TempOpening_2"
            Dim strTempOpening As String = Create_RandomTableName() & "_TempOpening"
            Dim strTempEncashDay As String = Create_RandomTableName() & "_TempEncashDay"
            cn.Open()
            trans = cn.BeginTransaction()
            cmd.Connection = cn
            cmd.Transaction = trans

            'Find current attendance month from Calc_Month

            Dim dt = Now.Date
            dtCurrentYear = dt
            cmd.CommandText = "select att_month from Calc_Month where IsCalcMonth=true"
            ' The attendance month flagged IsCalcMonth, not today, becomes CurrMonth in the
            ' balance queries, so months worked are counted up to it.
            dtCurrentYear = cmd.ExecuteScalar

            ' The start year is the year of the employee's latest for_year, or the current year if
            ' that one is later. The month comes from year_start_month and the day is 1.
            cmd.CommandText = "SELECT TOP 1 cdate(cstr(switch(YEAR(MAX(b.for_year))<YEAR(Date()), YEAR(MAX(b.for_year)),true,year(Date())) ) &'-' & cstr(month(a.year_start_month)) &'-01') from leavegroup_master a INNER JOIN emp_leave b ON a.id=b.leave_group WHERE b.employee_id=" & intEmpID.ToString & " GROUP BY a.year_start_month"
            dtStart = cmd.ExecuteScalar

            ' With no emp_leave rows the empty scalar converts to Date's minimum value. This
            ' raises it to 1900-01-01, the marker the SQL below uses for missing dates.
            If dtStart.Date <= System.Convert.ToDateTime("1900-01-01").Date Then dtStart = System.Convert.ToDateTime("1900-01-01").Date

            ' The window is one leave year: an April 1 start ends on March 31 of the next year.
            dtEnd = dtStart.AddYears(1).AddDays(-1)

            ' Both parameters stay on the command for every later statement that names @dtStart or
            ' @dtEnd. OleDb binds them by position, not by name.
            cmd.Parameters.Add("@dtStart", OleDbType.Date, 10).Value = dtStart
            cmd.Parameters.Add("@dtEnd", OleDbType.Date, 10).Value = dtEnd

            cmd.CommandText = "create table  " & strTempNum & "(num number)"
            cmd.ExecuteNonQuery()

            ' Month_Calender receives the window and the empty num table. The next query reads num
            ' as day offsets from each leave's start.
            Call Month_Calender(cn, cmd, dtStart, dtEnd, strTempNum, "num", "N")

            'Preparing the leave taken

            cmd.CommandText = "SELECT DISTINCT a.employee_id,a.leave_id,a.leave_status,dateadd('d',b.num,a.leave_from) as strdate,switch(a.leave_status='full day',1,a.leave_status='half day',0.5,a.leave_status='3/4 day',0.75,true,0.25) as taken,a.leave_from AS FromDate,a.leave_till AS ToDate into " & strDateTable & " FROM (emp_leave_entry a inner join " & strTempNum & " b on (b.num between 0 and datediff('d',a.leave_from,a.leave_till))) WHERE a.employee_id=" & intEmpID.ToString & " and a.is_approved='A' and a.leave_id not in (1006,1010) and cdate(a.leave_from)>=@dtStart and cdate(a.leave_till)<=@dtEnd"
            cmd.ExecuteNonQuery()

            ' The autoincrement sno gives each day row a key, so the loop can update one row at a
            ' time.
            cmd.CommandText = "alter table " & strDateTable & " add column sno autoincrement"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "select * from " & strDateTable & ""
            Call InitializeDataAdapter(cmd, "ACCESS")
            AccessDataAdapter.Fill(dsLeaveInfo, "MyTaken")

            Dim dtWeekoff As Date
            Dim intRowEmpId As Integer
            Dim intSno As Integer
            Dim decTaken As Decimal

            ' Each day's taken value is replaced by what fn_WO_HO returns for that employee, date
            ' and value. It is written with the invariant culture so the decimal point stays a
            ' period inside the SQL text.
            For count As Integer = 0 To dsLeaveInfo.Tables("MyTaken").Rows.Count - 1
                dtWeekoff = dsLeaveInfo.Tables("MyTaken").Rows(count).Item("strdate")
                decTaken = Decimal.Parse(dsLeaveInfo.Tables("MyTaken").Rows(count).Item("taken"))
                intRowEmpId = Integer.Parse(dsLeaveInfo.Tables("MyTaken").Rows(count).Item("employee_id"))
                intSno = Integer.Parse(dsLeaveInfo.Tables("MyTaken").Rows(count).Item("sno"))

                cmd.CommandText = "update " & strDateTable & " set taken = " & fn_WO_HO(cn, cmd, intRowEmpId, dtWeekoff, decTaken, "ACCESS").ToString(System.Globalization.CultureInfo.InvariantCulture) & " where sno =" & intSno.ToString
                cmd.ExecuteNonQuery()

            Next

            'Writting leave taken (excluding Come and Go) 

            cmd.CommandText = "SELECT dt.employee_id,dt.leave_id,SUM(dt.taken) AS taken into " & strTempTaken & " FROM " & strDateTable & " dt WHERE dt.FromDate BETWEEN @dtStart AND @dtEnd GROUP BY dt.employee_id,dt.leave_id"
            cmd.ExecuteNonQuery()

            'Writing down the Opening Balance 

            cmd.CommandText = "SELECT DISTINCT a.employee_id,a.leave_id,a.leave_group,iif(ISNULL(a.opening),0,a.opening) AS opening,iif(isnull(a.Previous_Balance),0,a.Previous_Balance) as Previous_Balance,iif(isnull(a.Already_Availed),0,a.Already_Availed) as Already_Availed,a.carry_forward,a.for_year,iif(ISNULL(c.negative_alwd),'No',c.negative_alwd) AS negative_alwd,iif(ISNULL(c.after_probation),'No',c.after_probation) as after_probation,iif(ISNULL(c.Auto_Credited),'No',c.Auto_Credited) as Auto_Credited,iif(isnull(c.Monthly_Credit),0,c.Monthly_Credit) as Monthly_Credit,iif(isnull(c.Ded_Priority),0,c.Ded_Priority) as Ded_Priority,iif(ISNULL(c.max_negative_leave),0,c.max_negative_leave) AS max_negative_leave,iif(isnull(b.probation_month),0,b.probation_month) as emp_probation,iif(isnull(b.join_date),'1900-01-01',b.join_date) as DOJ,cdate('" & dtCurrentYear.ToString("yyyy-MM-dd") & "') as CurrMonth,cdate(@dtStart) as dtStart,iif(isnull(c.LapseInMonth),0,c.LapseInMonth) as LapseInMonth,iif(ISNULL(c.JoinDate),'1900-01-01',c.JoinDate) as LeavJoin,iif(isnull(b.left_date),'1900-01-01',b.left_date) as DOL,iif(ISNULL(c.LeftDate),'1900-01-01',c.LeftDate) as LeftDate into " & strEmpLeave & " FROM ((emp_leave a inner join employees b on (a.employee_id=b.employee_id)) INNER JOIN leavegroup_master c ON (a.leave_group=c.id AND a.leave_id=c.leave_id and a.employee_id=" & intEmpID.ToString & " and a.for_year=c.start_month)) where cdate(a.for_year) between @dtStart and @dtEnd and (c.Gender=b.gender or c.Gender='Both')"
            cmd.ExecuteNonQuery()

            'Checking for Probation and Service Join 

            cmd.CommandText = "select a.*,iif(isnull(b.taken),0,b.taken) as Taken,switch(a.after_probation='Yes' and a.doj>'1900-01-01',DATEADD('m',a.emp_probation,a.doj),true,doj) as app_dojX,switch(DOL>'1900-01-01' and day(a.DOL)<day(a.LeftDate),dateadd('m',-1,DOL),true,a.DOL) as AppDoL into " & strTempEmpLeaveDojX & " from (" & strEmpLeave & " a left outer join " & strTempTaken & " b on (a.employee_id=b.employee_id and a.leave_id=b.leave_id))"
            cmd.ExecuteNonQuery()

            ' app_doj is the first of app_dojX's month, pushed to the next month when app_dojX's
            ' day is after LeavJoin's day: joining on the 20th against a rule day of 15 starts the
            ' following month. CurrMonthNew is the first of the leaving month if the employee left
            ' before CurrMonth, else CurrMonth.
            cmd.CommandText = "select *,DateSerial(Year(switch(app_dojX>'1900-01-01' and DAY(app_dojX)>DAY(LeavJoin),DATEADD('m',1,app_dojX),true,app_dojX)),Month(switch(app_dojX>'1900-01-01' and DAY(app_dojX)>DAY(LeavJoin),DATEADD('m',1,app_dojX),true,app_dojX)),+1) as app_doj,switch(AppDoL>'1900-01-01' and AppDoL<CurrMonth,DateSerial(Year(AppDoL),Month(AppDoL),+1),true,CurrMonth) as CurrMonthNew into " & strTempEmpLeaveDoj & " from " & strTempEmpLeaveDojX & ""
            cmd.ExecuteNonQuery()

            ' work_month counts months inclusively. It is zero when eligibility starts after
            ' CurrMonthNew, counts from app_doj when that falls inside the window, and otherwise
            ' counts from dtStart. With an April window, app_doj in June and CurrMonthNew in
            ' September, it gives 3 + 1 = 4.
            cmd.CommandText = "select *,(opening+previous_balance) as tot_opening,(Taken+already_availed) as tot_taken,switch(app_doj>CurrMonthNew,0,(app_doj>dtStart and app_doj<=CurrMonthNew),datediff('m',app_doj,CurrMonthNew)+1,true, datediff('m',dtStart,CurrMonthNew)+1) as work_month into " & strTempWorkingMonth & " from " & strTempEmpLeaveDoj & " "
            cmd.ExecuteNonQuery()

            ' Auto-credited leave earns Monthly_Credit per worked month plus the previous balance,
            ' less total taken; other leave is total opening less total taken. Credit 1.5, 4
            ' months, previous 2 and taken 3 give 5. max_balance is Monthly_Credit times
            ' LapseInMonth, or 0 for no cap.
            cmd.CommandText = "select *,switch(auto_credited='Yes',(((Monthly_Credit*work_month)+previous_balance)-tot_taken),true,(tot_opening-tot_taken)) as current_balance1,switch(LapseInMonth>0,(Monthly_Credit*LapseInMonth),true,0) as max_balance into " & strTempOpening_1 & " from " & strTempWorkingMonth & ""
            cmd.ExecuteNonQuery()

            cmd.CommandText = "select emp_id,leave_group,leave_id,for_year,sum(encash_days) as EncashDay into " & strTempEncashDay & " from leave_encash_entry where Emp_id=" & intEmpID.ToString & " and cdate(for_year) between @dtStart and @dtEnd group by emp_id,leave_group,leave_id,for_year"
            cmd.ExecuteNonQuery()

            ' Encashment is matched on employee and leave type only, and a missing match counts as
            ' 0 days.
            cmd.CommandText = "select a.*,iif(isnull(b.EncashDay),0,b.EncashDay) as EncashDay,(a.current_balance1-iif(isnull(b.EncashDay),0,b.EncashDay)) as current_balance2 into " & strTempOpening_2 & " from " & strTempOpening_1 & " a left join " & strTempEncashDay & " b on a.employee_id=b.emp_id and a.leave_id=b.leave_id"
            cmd.ExecuteNonQuery()

            ' A positive max_balance caps the balance: a cap of 6 turns 8 into 6.
            cmd.CommandText = "select *,switch(max_balance>0 and current_balance2>max_balance,max_balance,true,current_balance2) as current_balance into " & strTempOpening & " from " & strTempOpening_2 & ""
            cmd.ExecuteNonQuery()

            ' balance here is total opening less total taken, while current_balance carries the
            ' credited, encashed and capped figure. for_year is reported as the window start.
            cmd.CommandText = "select distinct o.employee_id,o.leave_group,o.leave_id,iif(ISNULL(m.disp_name),'NA',m.disp_name) AS name,iif(ISNULL(c.total_alwd),0,c.total_alwd) AS max_alwd,o.opening,(o.tot_opening-o.tot_taken) AS balance,iif(ISNULL(o.carry_forward),0,o.carry_forward) AS carry_forward,cdate(@dtStart) AS for_year,Previous_Balance,Already_Availed,o.taken AS taken,o.current_balance,EncashDay FROM ( (" & strTempOpening & " o inner join leavegroup_master c on (o.leave_group=c.id and o.leave_id=c.leave_id and YEAR(c.start_month)=YEAR(o.for_year) )) inner join emp_common_master m ON (m.id = o.leave_id and m.tag_type='LEAVETYPE'))"
            Call InitializeDataAdapter(cmd, "ACCESS")
            ' A fresh DataSet replaces the one holding MyTaken, so the caller receives only
            ' Master_info.
            dsLeaveInfo = New DataSet
            AccessDataAdapter.Fill(dsLeaveInfo, "Master_info") 'filling the datset
            ' The rollback discards the scratch tables and the taken updates made in this
            ' transaction.
            trans.Rollback() 'rollback
            Return dsLeaveInfo
        Catch ex As OleDbException
            ' On an OleDb error the returned DataSet is whichever one the variable held at that
            ' point. Other exceptions propagate after Finally disposes the connection.
            If trans IsNot Nothing Then trans.Rollback()
        Finally
            If cn IsNot Nothing Then cn.Dispose()
        End Try
        Return dsLeaveInfo
    End Function

#End Region

End Module
