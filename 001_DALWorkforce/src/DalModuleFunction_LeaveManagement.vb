' Reads leave data for one employee from an Access database over OleDb: a balance summary per
' leave type for the employee's current leave year, and which of two given dates are holidays or
' weekly offs. It also has a helper that runs a list of prepared commands as one transaction. The
' two query functions chain uniquely named work tables with SELECT INTO, each step adding derived
' columns to the previous table, and read only the last results into a DataSet. Both run inside a
' transaction that they roll back instead of committing. Before each AccessDataAdapter.Fill, they
' call InitializeDataAdapter with the current command.
Imports System.Data.OleDb

Partial Module DalModuleFunction

#Region "Leave Related Store Procedure"

    ''' <summary>
    ''' Get Leave Summary for all leaves under selected leave group
    ''' </summary>
    ''' <param name="connectionString">Connection String</param>
    ''' <param name="intEmpID">Employee Id</param>
    ''' <param name="strDbType">Database type Ex.Access/Oracle</param>
    Public Function sp_Get_All_Leave_Summary(ByVal connectionString As String, ByVal intEmpID As Integer, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim dtSet As DataSet = New DataSet
        ' The connection is disposed in the outer Finally, whether the inner block returns or
        ' rethrows.
        Dim cn As OleDbConnection = New OleDbConnection(connectionString)
        Try
            Dim Transaction As OleDbTransaction

            Dim cmd As OleDbCommand = New OleDbCommand()

            ' Each work table name is a Create_RandomTableName result plus a fixed suffix, and
            ' later statements refer to the tables only through these variables.
            Dim tmpNum As String = Create_RandomTableName() & "_TempTBNum"
            Dim MyTakenTable As String = Create_RandomTableName() & "_DateTable"
            Dim MyTakenSummary As String = Create_RandomTableName() & "_TempTaken"
            Dim MyLeaveDetails As String = Create_RandomTableName() & "_EmpLeave"
            Dim tmpLeaveDojX As String = Create_RandomTableName() & "_TempEmpLeaveDojX"
            Dim tmpLeaveDoj As String = Create_RandomTableName() & "_TempEmpLeaveDoj"
            Dim tmpWorkingMonth As String = Create_RandomTableName() & "_TempWorkingMonth"
            Dim tmpOpening_1 As String = Create_RandomTableName() & "_TempOpening_1"
            Dim tmpOpening_2 As String = Create_RandomTableName() & "_TempOpening_2"
            Dim tmpOpening As String = Create_RandomTableName() & "_TempOpening"
            Dim tmpEncashDay As String = Create_RandomTableName() & "_TempEncashDay"

            Try
                Dim dtStart, dtEnd, tmpCalcMonth As Date
                cn.Open()

                Transaction = cn.BeginTransaction
                cmd.Connection = cn
                cmd.Transaction = Transaction
                ' The Now.Date value is overwritten by the query result; if no row is flagged,
                ' ExecuteScalar gives Nothing and the date becomes Date's default value.
                tmpCalcMonth = Now.Date
                cmd.CommandText = "select att_month from Calc_Month where IsCalcMonth=true"
                tmpCalcMonth = cmd.ExecuteScalar

                ' Leave year start: the year is the latest for_year's year if that is before the
                ' current year, otherwise the current year. The month is the group's
                ' year_start_month and the day is 1. With an April start month, the window runs
                ' from 1 April to 31 March of the next year.
                cmd.CommandText = "SELECT TOP 1 cdate(cstr(switch(YEAR(MAX(b.for_year))<YEAR(Date()), YEAR(MAX(b.for_year)),true,year(Date())) ) &'-' & cstr(month(a.year_start_month)) &'-01') from leavegroup_master a INNER JOIN emp_leave b ON a.id=b.leave_group WHERE b.employee_id=" & intEmpID.ToString & " GROUP BY a.year_start_month"
                dtStart = cmd.ExecuteScalar
                ' Earlier results, including Date's default when the query finds no row, are
                ' raised to 1900-01-01, so the window never starts before that floor.
                If dtStart.Date <= Convert.ToDateTime("1900-01-01").Date Then
                    dtStart = Convert.ToDateTime("1900-01-01").Date
                End If
                dtEnd = dtStart.AddYears(1).AddDays(-1)
                ' These two parameters stay on cmd for every later statement in this function, so
                ' each query that mentions @dtStart or @dtEnd is run with them attached.
                cmd.Parameters.Add("@dtStart", OleDbType.Date, 10).Value = dtStart
                cmd.Parameters.Add("@dtEnd", OleDbType.Date, 10).Value = dtEnd
                ' tmpNum holds a single numeric column that Month_Calender fills for the window.
                ' The next query uses its values as day offsets from leave_from.
                cmd.CommandText = "create table  " & tmpNum & "(num number)"
                cmd.ExecuteNonQuery()
                Month_Calender(cn, cmd, dtStart, dtEnd, tmpNum, "num", "N")

                ' Each approved leave entry that lies wholly inside the window becomes one row per
                ' day, joining the offsets 0 through the entry's length in days. Full day weighs
                ' 1, half day 0.5, 3/4 day 0.75 and any other status 0.25. For example, a half-day
                ' entry over three days gives three rows of 0.5.
                cmd.CommandText = "SELECT DISTINCT a.employee_id,a.leave_id,a.leave_status,dateadd('d',b.num,a.leave_from) as strdate,switch(a.leave_status='full day',1,a.leave_status='half day',0.5,a.leave_status='3/4 day',0.75,true,0.25) as taken,a.leave_from AS FromDate,a.leave_till AS ToDate into " & MyTakenTable & " FROM (emp_leave_entry a inner join " & tmpNum & " b on (b.num between 0 and datediff('d',a.leave_from,a.leave_till))) WHERE a.employee_id=" & intEmpID.ToString & " and a.is_approved='A' and a.leave_id not in (1006,1010) and cdate(a.leave_from)>=@dtStart and cdate(a.leave_till)<=@dtEnd"
                cmd.ExecuteNonQuery()

                ' The autoincrement sno gives every day row a key so the loop below can update
                ' rows one at a time.
                cmd.CommandText = "alter table " & MyTakenTable & " add column sno autoincrement"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "select * from " & MyTakenTable & ""
                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(dtSet, "MyTaken")

                Dim dtyMyTakenDate As Date
                Dim intEmployeeID, intIdentityID, tmpPosition As Integer
                Dim taken As Decimal
                ' For each day row, fn_WO_HO receives the employee, the date and the weight, and
                ' its result replaces the stored weight before the totals are summed.
                For tmpPosition = 0 To dtSet.Tables("MyTaken").Rows.Count - 1
                    dtyMyTakenDate = dtSet.Tables("MyTaken").Rows(tmpPosition).Item("strdate")
                    taken = Decimal.Parse(dtSet.Tables("MyTaken").Rows(tmpPosition).Item("taken"))
                    intEmployeeID = Integer.Parse(dtSet.Tables("MyTaken").Rows(tmpPosition).Item("employee_id"))
                    intIdentityID = Integer.Parse(dtSet.Tables("MyTaken").Rows(tmpPosition).Item("sno"))
                    ' Formatting with InvariantCulture keeps a '.' decimal separator in the SQL
                    ' text whatever the thread culture is.
                    cmd.CommandText = "update " & MyTakenTable & " set taken = " & fn_WO_HO(cn, cmd, intEmployeeID, dtyMyTakenDate, taken, "ACCESS").ToString(System.Globalization.CultureInfo.InvariantCulture) & " where sno =" & intIdentityID.ToString
                    cmd.ExecuteNonQuery()
                Next

                ' Totals the adjusted weights per employee and leave id; employees or leaves with
                ' no rows here get 0 through the later left join.
                cmd.CommandText = "SELECT dt.employee_id,dt.leave_id,SUM(dt.taken) AS taken into " & MyTakenSummary & " FROM " & MyTakenTable & " dt WHERE dt.FromDate BETWEEN @dtStart AND @dtEnd GROUP BY dt.employee_id,dt.leave_id"
                cmd.ExecuteNonQuery()

                ' Collects each leave's settings for the window with NULLs replaced: counts become
                ' 0, flags 'No', dates '1900-01-01', and gender 'Both'. Only leave groups whose
                ' gender is the employee's or 'Both' are kept. '1900-01-01' acts as "not set" in
                ' the steps that follow.
                cmd.CommandText = "SELECT DISTINCT a.employee_id,a.leave_id,a.leave_group,iif(ISNULL(a.opening),0,a.opening) AS opening,iif(isnull(a.Previous_Balance),0,a.Previous_Balance) as Previous_Balance,iif(isnull(a.Already_Availed),0,a.Already_Availed) as Already_Availed,a.for_year,iif(ISNULL(c.negative_alwd),'No',c.negative_alwd) AS negative_alwd,iif(ISNULL(c.after_probation),'No',c.after_probation) as after_probation,iif(ISNULL(c.Auto_Credited),'No',c.Auto_Credited) as Auto_Credited,iif(isnull(c.Monthly_Credit),0,c.Monthly_Credit) as Monthly_Credit,iif(isnull(c.Ded_Priority),0,c.Ded_Priority) as Ded_Priority,iif(ISNULL(c.max_negative_leave),0,c.max_negative_leave) AS max_negative_leave,iif(isnull(b.probation_month),0,b.probation_month) as emp_probation,iif(isnull(b.join_date),'1900-01-01',b.join_date) as DOJ,cdate('" & tmpCalcMonth.ToString("yyyy-MM-dd") & "') as CurrMonth,cdate(@dtStart) as dtStart,iif(isnull(b.gender),'Both',b.gender) as empgender,switch(c.Gender='Both',b.gender,true,c.Gender) as leavegender,iif(isnull(c.is_encash),'No',c.is_encash) as encashallowed,iif(ISNULL(c.MaxAlwdMonthly),0,c.MaxAlwdMonthly) AS MaxAlwdMonthly,iif(ISNULL(c.MaxContinue),0,c.MaxContinue) AS MaxContAlwd,iif(isnull(c.BackupEmp_Req),'No',c.BackupEmp_Req) as BackupEmp_Req,iif(isnull(c.DocReqDay),0,c.DocReqDay) as DocReqDay,iif(isnull(c.CompEmp_Alwd),'No',c.CompEmp_Alwd) as CompEmp_Alwd,iif(isnull(c.IsTlAllocate),'No',c.IsTlAllocate) as IsTlAllocate,iif(isnull(c.MaxEnCash),0,c.MaxEnCash) as MaxEncashInMonth,iif(isnull(c.MaxEnCash_InYear),0,c.MaxEnCash_InYear) as MaxEncash_InYear,iif(Isnull(c.bal_aftr_encash),0,c.bal_aftr_encash) as bal_afterencash,iif(ISNULL(c.ReqDays_InCmny),0,c.ReqDays_InCmny) as ReqDays_InCmny,iif(isnull(c.LapseInMonth),0,c.LapseInMonth) as LapseInMonth,iif(ISNULL(c.JoinDate),'1900-01-01',c.JoinDate) as LeavJoin,iif(isnull(b.left_date),'1900-01-01',b.left_date) as DOL,iif(ISNULL(c.LeftDate),'1900-01-01',c.LeftDate) as LeftDate into " & MyLeaveDetails & " FROM ((emp_leave a inner join employees b on (a.employee_id=b.employee_id)) INNER JOIN leavegroup_master c ON (a.leave_group=c.id AND a.leave_id=c.leave_id and a.employee_id=" & intEmpID.ToString & " and a.for_year=c.start_month)) where cdate(a.for_year) between @dtStart and @dtEnd and (c.Gender=b.gender or c.Gender='Both')"
                cmd.ExecuteNonQuery()

                ' app_dojX moves the joining date forward by the probation months when the leave
                ' applies only after probation. AppDoL steps the leaving date back one month when
                ' its day is before the leave's LeftDate day, for example leaving on the 10th
                ' against a day of 15.
                cmd.CommandText = "select a.*,iif(isnull(b.taken),0,b.taken) as Taken,switch(a.after_probation='Yes' and a.doj>'1900-01-01',DATEADD('m',a.emp_probation,a.doj),true,doj) as app_dojX,switch(DOL>'1900-01-01' and day(a.DOL)<day(a.LeftDate),dateadd('m',-1,DOL),true,a.DOL) as AppDoL into " & tmpLeaveDojX & " from (" & MyLeaveDetails & " a left outer join " & MyTakenSummary & " b on (a.employee_id=b.employee_id and a.leave_id=b.leave_id))"
                cmd.ExecuteNonQuery()

                ' app_doj is the first of app_dojX's month, or of the next month when app_dojX's
                ' day is after LeavJoin's day: joining on the 20th against 15 counts from the next
                ' month, joining on the 10th from the same month. CurrMonthNew is the first of the
                ' leaving month if the employee left before the calc month, otherwise the calc
                ' month itself.
                cmd.CommandText = "select *,DateSerial(Year(switch(app_dojX>'1900-01-01' and DAY(app_dojX)>DAY(LeavJoin),DATEADD('m',1,app_dojX),true,app_dojX)),Month(switch(app_dojX>'1900-01-01' and DAY(app_dojX)>DAY(LeavJoin),DATEADD('m',1,app_dojX),true,app_dojX)),+1) as app_doj,switch(AppDoL>'1900-01-01' and AppDoL<CurrMonth,DateSerial(Year(AppDoL),Month(AppDoL),+1),true,CurrMonth) as CurrMonthNew into " & tmpLeaveDoj & " from " & tmpLeaveDojX & ""
                cmd.ExecuteNonQuery()

                ' work_month counts months inclusively up to CurrMonthNew. It starts from app_doj
                ' if that falls inside the window, from dtStart if app_doj is earlier, and is 0 if
                ' app_doj is after CurrMonthNew. From the first of April to the first of June,
                ' datediff gives 2, so the count is 3.
                cmd.CommandText = "select *,(opening+previous_balance) as tot_opening,(Taken+already_availed) as tot_taken,switch(app_doj>CurrMonthNew,0,(app_doj>dtStart and app_doj<=CurrMonthNew),datediff('m',app_doj,CurrMonthNew)+1,true, datediff('m',dtStart,CurrMonthNew)+1) as work_month into " & tmpWorkingMonth & " from " & tmpLeaveDoj & " "
                cmd.ExecuteNonQuery()

                ' Auto-credited leave earns Monthly_Credit per worked month: a credit of 1.5 over
                ' 3 months, with 2 carried and 1 taken, gives 4.5 + 2 - 1 = 5.5. Other leave uses
                ' opening plus carried minus taken. max_balance is 0 when LapseInMonth is not
                ' positive, which means no cap.
                cmd.CommandText = "select *,switch(auto_credited='Yes',(((Monthly_Credit*work_month)+previous_balance)-tot_taken),true,(tot_opening-tot_taken)) as current_balance1,switch(LapseInMonth>0,(Monthly_Credit*LapseInMonth),true,0) as max_balance into " & tmpOpening_1 & " from " & tmpWorkingMonth & ""
                cmd.ExecuteNonQuery()

                ' Sums encashed days per leave for the same window.
                cmd.CommandText = "select emp_id,leave_group,leave_id,for_year,sum(encash_days) as EncashDay into " & tmpEncashDay & " from leave_encash_entry where Emp_id=" & intEmpID.ToString & " and cdate(for_year) between @dtStart and @dtEnd group by emp_id,leave_group,leave_id,for_year"
                cmd.ExecuteNonQuery()

                ' The left join joins on employee and leave id only, and leaves with no encashment
                ' subtract 0.
                cmd.CommandText = "select a.*,iif(isnull(b.EncashDay),0,b.EncashDay) as EncashDay,(a.current_balance1-iif(isnull(b.EncashDay),0,b.EncashDay)) as current_balance2 into " & tmpOpening_2 & " from " & tmpOpening_1 & " a left join " & tmpEncashDay & " b on a.employee_id=b.emp_id and a.leave_id=b.leave_id"
                cmd.ExecuteNonQuery()

                ' A positive max_balance caps the balance: with a cap of 6, a balance of 7.5
                ' becomes 6, while a balance below the cap stays unchanged.
                cmd.CommandText = "select *,switch(max_balance>0 and current_balance2>max_balance,max_balance,true,current_balance2) as current_balance into " & tmpOpening & " from " & tmpOpening_2 & ""
                cmd.ExecuteNonQuery()

                ' balance is only opening minus taken, while current_balance also includes monthly
                ' credit, encashment and the cap. The inner join drops any leave without a
                ' LEAVETYPE row in emp_common_master.
                cmd.CommandText = "select distinct o.employee_id,o.leave_id,o.leave_group,iif(ISNULL(m.disp_name),'NA',m.disp_name) AS leave_type,o.opening,o.taken AS taken,(o.tot_opening-o.tot_taken) AS balance,cdate(@dtStart) AS date_from,cdate(@dtEnd) AS date_till,format(@dtStart,'dd/mm/yyyy')+' to '+format(@dtEnd,'dd/mm/yyyy') AS for_period,o.negative_alwd,o.current_balance,o.Ded_Priority,O.max_negative_leave,switch(O.Ded_Priority>0,1,true,0) AS Is_Ded_Priority,o.Previous_Balance,o.Already_Availed,o.empgender,o.leavegender,o.encashallowed,o.MaxAlwdMonthly,o.MaxContAlwd,o.BackupEmp_Req,o.DocReqDay,o.CompEmp_Alwd,o.IsTlAllocate,o.MaxEncashInMonth,o.MaxEncash_InYear,o.bal_afterencash,o.ReqDays_InCmny FROM (" & tmpOpening & " o inner join emp_common_master m ON (m.id = o.leave_id and m.tag_type='LEAVETYPE'))"

                InitializeDataAdapter(cmd, "ACCESS")
                ' The new DataSet discards the MyTaken table, so the caller receives only
                ' Master_info.
                dtSet = New DataSet
                AccessDataAdapter.Fill(dtSet, "Master_info")
                ' Rolling back instead of committing means none of this function's statements are
                ' committed.
                Transaction.Rollback()
                Return dtSet
            Catch ex As OleDbException
                ' An unassigned local is Nothing in VB, so this check covers a failure before
                ' BeginTransaction, such as cn.Open failing.
                If Transaction IsNot Nothing Then
                    Transaction.Rollback()
                End If
                ' Throw without an argument passes on the original OleDbException with its stack
                ' trace; other exception types are not caught here.
                Throw
            End Try
        Finally
            If Not cn Is Nothing Then
                cn.Dispose()
            End If
        End Try
        ' Not reached in practice: the Try block returns its result and an OleDbException is
        ' passed on to the caller.
        Return dtSet
    End Function

    ''' <summary>
    ''' Get Week OffHoliday Dates
    ''' </summary>
    ''' <param name="connectionString">Connection String</param>
    ''' <param name="dtstart">Start Date </param>
    ''' <param name="dtEnd">End Date</param>
    ''' <param name="intEmployeeID">Employee Id</param>
    ''' <param name="strDbType">Database type (Access/Oracle)</param>
    ''' <returns>Return Dataset</returns>
    Public Function sp_Get_WO_Holiday(ByVal connectionString As String, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal intEmployeeID As Integer, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim dtSet As DataSet = New DataSet
        Dim Transaction As OleDbTransaction
        Dim dateStart, dateEnd As String
        ' Produces unpadded year-month-day text, which the queries embed in cdate literals.
        dateStart = dtStart.Year & "-" & dtStart.Month & "-" & dtStart.Day
        dateEnd = dtEnd.Year & "-" & dtEnd.Month & "-" & dtEnd.Day

        Dim cn As OleDbConnection = New OleDbConnection(connectionString)
        Try
            Dim cmd As OleDbCommand = New OleDbCommand()
            Try

                cn.Open()

                Transaction = cn.BeginTransaction
                cmd.Connection = cn
                cmd.Transaction = Transaction

                Dim strFinStartDate, strFinEndDate As Date
                ' Uses the same leave-year formula as the summary function but without TOP 1 or
                ' the 1900 floor. The result only sets the range of the first-weekly-off day
                ' table.
                cmd.CommandText = "select cdate(cstr(iif(year(max(b.for_year))<year(date()),year(max(b.for_year)),year(date()) ) ) &'-'&  cstr(month(a.year_start_month))  &'-'&   '01'  )  from leavegroup_master a inner join emp_leave b on a.id=b.leave_group where b.employee_id=" & intEmployeeID.ToString & " group by a.year_start_month"
                strFinStartDate = cmd.ExecuteScalar
                strFinEndDate = strFinStartDate.AddYears(+1).AddDays(-1)


                ' Every Fill below targets Master_info and appends to it, so the result holds one
                ' month_date row per match from each rule.
                cmd.CommandText = "SELECT a.holiday_date as month_date FROM (holiday_master AS a INNER JOIN holidaygroup_master AS c ON a.id = c.holiday_id) INNER JOIN employees AS b ON c.id = b.holiday_group where b.employee_id =" & intEmployeeID.ToString & " and cdate(a.holiday_date) =cdate('" & dateStart & "')"
                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(dtSet, "Master_info")

                cmd.CommandText = "SELECT a.holiday_date as month_date FROM (holiday_master AS a INNER JOIN holidaygroup_master AS c ON a.id = c.holiday_id) INNER JOIN employees AS b ON c.id = b.holiday_group where b.employee_id =" & intEmployeeID.ToString & " and cdate(a.holiday_date) =cdate('" & dateEnd & "')"
                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(dtSet, "Master_info")

                Dim Roster As String
                Roster = Create_RandomTableName() & "_roster"
                ' The roster table keeps the boundary dates on which the employee's roster shows
                ' shift 1001 or 1002. These dates are returned, and the first-weekly-off query
                ' also excludes them.
                cmd.CommandText = "SELECT  S.month_date as month_date into " & Roster & " FROM (employees AS E INNER JOIN roster_master AS R ON E.category_id = R.id) INNER JOIN emp_shift_schedule AS S ON R.id = S.roster_id WHERE (((E.employee_id)=" & intEmployeeID.ToString & ") AND (cdate(S.month_date)=cdate('" & dateStart & "') or cdate(S.month_date)=cdate('" & dateEnd & "')) AND ((S.curr_shift_id)=1001 Or (S.curr_shift_id)=1002));"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "SELECT * from " & Roster & " "
                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(dtSet, "Master_info")

                Dim WoCalcDate As String = Create_RandomTableName() & "_WoDays"

                cmd.CommandText = "create table  " & WoCalcDate & "([Days] datetime) "
                cmd.ExecuteNonQuery()
                ' WoCalcDate is filled by Month_Calender over the leave year so that weekday names
                ' can be matched against it.
                Month_Calender(cn, cmd, strFinStartDate, strFinEndDate, WoCalcDate, "Days", "Y")

                ' Matches a boundary date whose full weekday name equals the category's trimmed
                ' first_weekly_off.
                cmd.CommandText = "select distinct a.days as month_date from ( " & WoCalcDate & " a inner join category_master_tra b on (format(a.days,'dddd')=trim(b.first_weekly_off) )  ) inner join employees c on b.id=c.category_id where c.employee_id=" & intEmployeeID.ToString & " and (a.days = cdate('" & dateStart & "') or a.days=cdate('" & dateEnd & "')) and a.days not in (select month_date from " & Roster & ") "
                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(dtSet, "Master_info")

                ' Second weekly off
                Dim fidate As Integer
                ' fidate is the day of the month on which the category's attendance cycle starts.
                ' With no row, ExecuteScalar gives Nothing, fidate becomes 0, and Math.Max(1, …)
                ' below then uses day 1.
                cmd.CommandText = "select top 1 day(a.att_start_date) from category_master_tra a inner join employees b on (a.id=b.category_id and b.employee_id=" & intEmployeeID & " ) "
                fidate = cmd.ExecuteScalar

                Dim strTempDays, tbl_Weeklyoff1, tbl_Weeklyoff_A As String
                Dim strStartDate As Date
                ' A date before the cycle day belongs to the cycle that began last month: with a
                ' cycle day of 21, the 5th falls in the cycle running from the 21st of the
                ' previous month to the 20th of this month. A cycle day that a month lacks falls
                ' on its last day, and the cycle ends the day before the next one.
                If dtStart.Day < Math.Min(fidate, Date.DaysInMonth(dtStart.Year, dtStart.Month)) Then
                    strStartDate = New Date(dtStart.AddMonths(-1).Year, dtStart.AddMonths(-1).Month, Math.Max(1, Math.Min(fidate, Date.DaysInMonth(dtStart.AddMonths(-1).Year, dtStart.AddMonths(-1).Month))))
                Else
                    strStartDate = New Date(dtStart.Year, dtStart.Month, Math.Max(1, Math.Min(fidate, Date.DaysInMonth(dtStart.Year, dtStart.Month))))
                End If
                ' The cycle ends the day before the next month's cycle day: with a cycle day of 1,
                ' it runs to the last day of the month. Only dtStart's cycle is built, so this
                ' rule finds dtEnd only when dtEnd falls in that cycle.
                Dim strEndDate As Date = DateAdd(DateInterval.Day, -1, New Date(strStartDate.AddMonths(1).Year, strStartDate.AddMonths(1).Month, Math.Max(1, Math.Min(fidate, Date.DaysInMonth(strStartDate.AddMonths(1).Year, strStartDate.AddMonths(1).Month)))))

                strTempDays = Create_RandomTableName() & "_tempDays"

                cmd.CommandText = "create table " & strTempDays & "(Days datetime) "
                cmd.ExecuteNonQuery()
                Month_Calender(cn, cmd, strStartDate, strEndDate, strTempDays, "Days", "Y")

                tbl_Weeklyoff1 = Create_RandomTableName() & "_Weeklyoff1"

                ' These are the second-weekly-off rules for the employee's category: which
                ' weekday, which occurrence (weekday_no), and day_status, taken from rows whose
                ' date_apply matches the category's applicable_date.
                cmd.CommandText = "select distinct a.employee_id,a.category_id,b.second_weekly_off,weekday_no,day_status  into " & tbl_Weeklyoff1 & " from (( employees a inner join category_master_tra b on a.category_id=b.id) inner join secondweeklyoff_tra c on (c.category_id=b.id and b.applicable_date=c.date_apply)) where a.employee_id=" & intEmployeeID.ToString & " "

                cmd.ExecuteNonQuery()

                tbl_Weeklyoff_A = Create_RandomTableName() & "_Weeklyoff_A"

                cmd.CommandText = "select distinct category_id,second_weekly_off into " & tbl_Weeklyoff_A & " from " & tbl_Weeklyoff1 & " "
                cmd.ExecuteNonQuery()


                Dim tbl_Weeklyoff_B As String = Create_RandomTableName() & "_Weeklyoff_B"

                ' Each cycle day named like a second weekly off gets weekday_no as the count of
                ' same-named days whose day of the month is not greater, so the third Saturday
                ' gets 3. The union adds the last such day of the cycle with weekday_no 100.
                cmd.CommandText = "select M.* into " & tbl_Weeklyoff_B & " from (select distinct b.category_id,a.days, format(a.days,'dddd') as day_name,(select count(*) from " & tbl_Weeklyoff_A & " x inner join  " & strTempDays & " y on format(y.days,'dddd') =x.second_weekly_off   where x.category_id=b.category_id and day(y.days)<=day(a.days) ) as weekday_no    from " & strTempDays & " a inner join " & tbl_Weeklyoff_A & " b on  format(a.days,'dddd') =b.second_weekly_off Union select b.category_id,max(a.Days) as days, b.second_weekly_off as day_name,100 as weekday_no from " & strTempDays & " a inner join " & tbl_Weeklyoff_A & " b on  format(a.days,'dddd')=b.second_weekly_off group by b.category_id,b.second_weekly_off) as M "
                cmd.ExecuteNonQuery()

                Dim tbl_Weeklyoff_C As String = Create_RandomTableName() & "_Weeklyoff_C"

                ' Joining rules to days on weekday_no and category turns each rule into actual
                ' dates, for example occurrence 2 into the second matching day.
                cmd.CommandText = "select distinct a.employee_id,b.category_id,a.second_weekly_off,a.weekday_no,a.day_status,b.days as month_date into " & tbl_Weeklyoff_C & " from " & tbl_Weeklyoff1 & " a inner join " & tbl_Weeklyoff_B & " b on  a.weekday_no=b.weekday_no and a.category_id=b.category_id "
                cmd.ExecuteNonQuery()

                ' Only dtStart and dtEnd are checked; days between them are never returned by any
                ' of the rules.
                cmd.CommandText = "select month_date from " & tbl_Weeklyoff_C & " where (month_date = cdate('" & dateStart & "') or month_date=cdate('" & dateEnd & "') ) "
                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(dtSet, "Master_info")

                ' The work tables exist only for this call, and the transaction is rolled back
                ' instead of committed.
                Transaction.Rollback()
                Return dtSet
            Catch ex As System.Data.OleDb.OleDbException
                If Transaction IsNot Nothing Then
                    Transaction.Rollback()
                End If
                ' Callers receive a plain Exception with the OleDb message; the inner exception
                ' passed is ex.InnerException, not ex.
                Throw New Exception(ex.Message, ex.InnerException)
            End Try
        Finally
            If Not cn Is Nothing Then
                cn.Dispose()
            End If
        End Try
        Return dtSet
    End Function

#End Region

    ''' <summary>
    ''' Add list of data in Database
    ''' </summary>
    ''' <param name="connectionString">Connection String</param>
    ''' <param name="stQuery">Array</param>
    ''' <param name="strDbType">Database type (Access/Oracle)</param>
    ''' <returns>Return True/False if data is added</returns>
    Public Function AddMaster_Multiple(ByVal connectionString As String, ByVal stQuery As ArrayList, Optional ByVal strDbType As String = "ACCESS") As Boolean

        ' Left as Nothing until BeginTransaction, so the catch can tell whether a transaction was
        ' started.
        Dim Transaction As OleDbTransaction

        Using cn As OleDbConnection = New OleDbConnection(connectionString)
            ' This command is replaced by the first list item. An empty list runs nothing,
            ' commits, and returns True.
            Dim cmd As OleDbCommand = New OleDbCommand()
            cmd.Connection = cn
            Try
                cn.Open()
                Transaction = cn.BeginTransaction

                Dim pos As Integer
                For pos = 0 To stQuery.Count - 1
                    ' Each list item must be an OleDbCommand. Its Connection and Transaction are
                    ' overwritten, so all items run on this connection in one transaction.
                    cmd = stQuery(pos)
                    cmd.Connection = cn
                    cmd.Transaction = Transaction
                    cmd.ExecuteNonQuery()
                Next

                ' The commit happens only after every command has succeeded, so the list is
                ' applied all or nothing.
                Transaction.Commit()
                Return True
            Catch ex As Exception
                ' After a rollback the function falls through to its end and returns Boolean's
                ' default, False, without rethrowing.
                If Transaction IsNot Nothing Then
                    Transaction.Rollback()
                End If
            End Try

        End Using

    End Function

End Module
