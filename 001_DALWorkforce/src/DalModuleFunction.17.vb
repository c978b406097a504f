' Answers two attendance questions from an Access database through OleDb: whether a date is an
' employee's second weekly off, and how many days each of an employee's leave entries counts for.
' Each function builds its SQL by string concatenation and fills tables through the shared
' AccessDataAdapter after calling InitializeDataAdapter. Date ranges are expanded by joining a
' temporary number table that Month_Calender fills and that is dropped after use. EMP_LEAVE_TAKEN
' loads an employee's leave list and calls fn_getTaken for each row, which splits the leave into
' days and passes each day's fraction to fn_WO_HO. The caller's connection and command are reused
' throughout, so commands run inside whatever transaction the command already carries.
Imports System.Data.OleDb

Partial Module DalModuleFunction
#Region "Cycle"
    ''' <summary>
    ''' Returns 1 when dtDate is a second weekly off of the employee's category within the
    ''' attendance period that contains it, and 0 otherwise. Three values are read first: the
    ''' category (null becomes 0), the off weekday's name (null becomes 'None', which matches no day
    ''' name), and the day of att_start_date (null becomes 1, giving a calendar-month period).
    ''' </summary>
    Public Function fn_II_WO(ByRef connection As OleDbConnection, ByRef command As OleDbCommand, ByVal employee_id As Integer, ByVal dtDate As DateTime, Optional ByVal strDbType As String = "ACCESS") As Decimal
        Dim CategoryId As Integer
        Dim MyData As New DataSet
        Dim StartDate, EndDate As DateTime
        Dim iStartDay As Integer
        Dim NumOfRow As Integer
        Dim weekOff1 As String
        Dim StrBeginDt As String
        Dim StrEndDt As String
        Dim StrCorDt As String
        Dim TempTBNum As String
        Dim TempDays, TempWeek As String
        fn_II_WO = 0
        ' Each name gets a random prefix from Create_RandomTableName, so the call works on its own
        ' table.
        TempTBNum = Create_RandomTableName() & "_TempTBNum"
        TempDays = Create_RandomTableName() & "_TempDays"
        TempWeek = Create_RandomTableName() & "_TempWeek"
        Try
            command.Connection = connection
            command.CommandText = "select  iif(isnull(category_id),0,category_id)  from  employees  where employee_id =" & employee_id.ToString & ""
            InitializeDataAdapter(command, "ACCESS")
            AccessDataAdapter.Fill(MyData, "category_id")
            ' An unknown employee id leaves this table with no rows, so Rows(0) throws; that error
            ' is not an OleDbException and leaves the function unwrapped.
            CategoryId = Int32.Parse(MyData.Tables("category_id").Rows(0)(0).ToString)
            command.CommandText = "select top 1 iif(isnull(second_weekly_off),'None',second_weekly_off) from category_master_tra where cint(id)=" & CategoryId.ToString & ""
            InitializeDataAdapter(command, "ACCESS")
            AccessDataAdapter.Fill(MyData, "secondWkDay")
            ' Every result is added to the same MyData under its own table name, so each later
            ' read picks out its own result.
            weekOff1 = MyData.Tables("secondWkDay").Rows(0)(0).ToString
            command.CommandText = "select top 1 iif(isnull(day(att_start_date)),1,day(att_start_date)) from category_master_tra where  id=" & CategoryId.ToString & ""
            InitializeDataAdapter(command, "ACCESS")
            AccessDataAdapter.Fill(MyData, "monthStartDay")
            iStartDay = Int32.Parse(MyData.Tables("monthStartDay").Rows(0)(0).ToString)

            ' The period is the one that contains dtDate. A start day past the month's length,
            ' such as 31 in April, falls on the month's last day.
            StartDate = New DateTime(dtDate.Year, dtDate.Month, 1)
            ' With start day 26 and dtDate on the 10th, 10 is below 26, so the period starts in
            ' the previous month; with dtDate on the 28th it starts in the current month.
            If dtDate.Day < Math.Min(iStartDay, DateTime.DaysInMonth(dtDate.Year, dtDate.Month)) Then StartDate = StartDate.AddMonths(-1)
            ' The start day is clamped again against the month the period actually starts in, then
            ' added as an offset from that month's first day, so start day 26 lands on the 26th.
            StartDate = StartDate.AddDays(Math.Min(iStartDay, DateTime.DaysInMonth(StartDate.Year, StartDate.Month)) - 1)

            ' EndDate is the same clamped start day in the following month, minus one day below,
            ' so start day 26 gives the 26th to the 25th of the next month, and start day 1 gives
            ' the whole calendar month.
            EndDate = New DateTime(StartDate.Year, StartDate.Month, 1).AddMonths(1)
            EndDate = EndDate.AddDays(Math.Min(iStartDay, DateTime.DaysInMonth(EndDate.Year, EndDate.Month)) - 1)

            EndDate = EndDate.AddDays(-1)
            ' Dates are written as year-month-day without zero padding, and cdate parses them back
            ' inside the SQL.
            StrBeginDt = StartDate.Year.ToString + "-" + StartDate.Month.ToString + "-" + StartDate.Day.ToString
            StrEndDt = EndDate.Year.ToString + "-" + EndDate.Month.ToString + "-" + EndDate.Day.ToString
            StrCorDt = dtDate.Year.ToString + "-" + dtDate.Month.ToString + "-" + dtDate.Day.ToString
            'Delete from Existing Table
            If TableExist(TempTBNum, connection) Then
                'Delete table
                command.CommandText = "DROP TABLE " & TempTBNum & ""
                command.ExecuteNonQuery()
            End If

            ' The query reads num as a day offset from StrBeginDt and keeps only offsets from 0 to
            ' the period's length, so the table must hold at least those; Month_Calender is given
            ' the period bounds for that.
            command.CommandText = "create table  " & TempTBNum & "(num number)"
            command.ExecuteNonQuery()
            Month_Calender(connection, command, StartDate, EndDate, TempTBNum, "num", "N")

            ' Counts rows whose dt equals dtDate and whose week_no (its place among the period's
            ' second weekly off weekdays, or 100 for the last) is one of the weeks that the
            ' category's secondweeklyoff_tra rows tick, as the attendance process reads them.
            command.CommandText = "select count(*) from (select x.*,(select count(*) from (select  *  from ( select " & CategoryId.ToString & " as category_id ,a.dt, format(a.dt,'dddd') as day_name from(select dateadd('d',num,cdate('" + StrBeginDt + "'))  as dt from " + TempTBNum + " where num between 0 and  datediff('d',cdate('" & StrBeginDt & "'),cdate('" & StrEndDt & "')))  a where format(a.dt,'dddd') = '" + weekOff1 + "')  as M)where dt <=x.dt) as week_no " & _
                                   "   from (select  *  from ( select " & CategoryId.ToString & " as category_id ,a.dt, format(a.dt,'dddd') as day_name from(select dateadd('d',num,cdate('" + StrBeginDt + "'))  as dt from " + TempTBNum + " where num between 0 and  datediff('d',cdate('" & StrBeginDt & "'),cdate('" & StrEndDt & "')))  a where format(a.dt,'dddd') = '" + weekOff1 + "')  as M) as x " & _
                                   " union select category_id,dt,day_name,100 as week_no from (select  *  from ( select " & CategoryId.ToString & " as category_id ,a.dt, format(a.dt,'dddd') as day_name from(select dateadd('d',num,cdate('" + StrBeginDt + "'))  as dt from " + TempTBNum + " where num between 0 and  datediff('d',cdate('" & StrBeginDt & "'),cdate('" & StrEndDt & "')))  a where format(a.dt,'dddd') =  '" + weekOff1 + "')  as M) " & _
                                   " where dt = (select max(dt) from (select  *  from ( select " & CategoryId.ToString & " as category_id ,a.dt, format(a.dt,'dddd') as day_name from(select dateadd('d',num,cdate('" + StrBeginDt + "'))  as dt from " + TempTBNum + " where num between 0 and  datediff('d',cdate('" & StrBeginDt & "'),cdate('" & StrEndDt & "')))  a where format(a.dt,'dddd') =  '" + weekOff1 + "')  as M))) MM" & _
                                   " where MM.category_id =" & CategoryId.ToString & " and  dt =cdate('" & StrCorDt & "') and week_no in (select c.weekday_no from secondweeklyoff_tra c inner join category_master_tra b on (c.category_id=b.id and c.date_apply=b.applicable_date) where b.id=" & CategoryId.ToString & ")"

            ' With Saturday as the off day and weeks 2 and 4 ticked, a dtDate on the period's
            ' second Saturday gets week_no 2 and is counted; the period's last Saturday also
            ' carries a row with week_no 100, so it counts when 100 is ticked.
            InitializeDataAdapter(command, "ACCESS")
            AccessDataAdapter.Fill(MyData, "Master_info")
            ' The temp table is dropped before the count is read, since the result is already held
            ' in MyData.
            command.CommandText = "DROP TABLE " & TempTBNum & ""
            command.ExecuteNonQuery()
            NumOfRow = Int32.Parse(MyData.Tables("Master_info").Rows(0)(0).ToString)
            ' Several matching rows, as when the last weekday matches both its ordinal and 100,
            ' still give 1, not a count.
            If NumOfRow > 0 Then
                fn_II_WO = 1
            End If

        Catch ex As OleDbException
            ' Only OleDb errors are caught; they are rethrown as a plain Exception carrying the
            ' original message and the original's inner exception, not the OleDbException itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Loads every leave entry of the employee except leave_id 1006, with nulls replaced by
    ''' defaults, and overwrites each row's taken with the day count from fn_getTaken. The work runs
    ''' in a transaction that ends in a rollback, not a commit. On any error a message box shows it
    ''' and the DataSet is returned as far as it was filled.
    ''' </summary>
    Public Function EMP_LEAVE_TAKEN(ByVal connectionString As String, ByVal employee_id As Integer, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim transaction As OleDbTransaction = Nothing
        Dim MyData As New DataSet
        Dim fromdate As New Date
        Dim tilldate As New Date

        Try
            Using connection As New OleDbConnection(connectionString)
                Dim command1 As New OleDbCommand
                connection.Open()
                transaction = connection.BeginTransaction()
                command1.Connection = connection
                command1.Transaction = transaction
                ' LMonth and LYear come from leave_till formatted, and backupemp_name joins the
                ' backup employee's first and last name, using an empty last name when it is null.
                command1.CommandText = "select distinct a.id,iif(isnull(b.disp_name),'',b.disp_name) as leave_type, iif(isnull(a.leave_from),'01/01/1900',a.leave_from) as leave_from, iif(isnull(a.leave_till),'01/01/1900',a.leave_till) as leave_till,iif(isnull(a.leave_status),'',a.leave_status) as leave_status,iif(isnull(a.reason),'',a.reason) as reason,iif(isnull(a.remarks),'',a.remarks)as remarks,iif(isnull(c.name),'',c.name) as approval, format(iif(isnull(a.leave_till),'01/01/1900',a.leave_till),'mm' ) as LMonth,format(iif(isnull(a.leave_till),'01/01/1900',a.leave_till),'yyyy' ) as LYear, iif(isnull(a.taken),0,a.taken) as  taken, iif(isnull(a.start_time),'01-01-1900 00:00',a.start_time) as start_time,iif(isnull(a.end_time),'01-01-1900 00:00',a.end_time) as end_time,d.employee_fname + ' ' +iif( isnull(d.employee_lname),'',d.employee_lname) as backupemp_name from (((emp_leave_entry a left outer join emp_common_master b on (a.leave_id=b.id and b.tag_type='leavetype')) left outer join emp_common_master c on (a.approval_id=c.id and c.tag_type='leave_approval')) left outer join employees d on (a.backup_emp=d.employee_id)) where a.employee_id=" + employee_id.ToString + " and a.leave_id<>1006"
                InitializeDataAdapter(command1, "ACCESS")
                AccessDataAdapter.Fill(MyData, "Master_info")

                For counter As Integer = 0 To MyData.Tables("Master_info").Rows.Count - 1
                    ' Rows with a null leave_from or leave_till carry the query's default text,
                    ' which converts to a Date here.
                    fromdate = MyData.Tables("Master_info").Rows(counter).Item("leave_from")
                    tilldate = MyData.Tables("Master_info").Rows(counter).Item("leave_till")
                    ' command1 carries the transaction, and fn_getTaken reuses it on the same
                    ' connection, so its temp table work happens inside that transaction.
                    MyData.Tables("Master_info").Rows(counter).Item("taken") = fn_getTaken(connection, command1, employee_id, fromdate, tilldate, "ACCESS")
                Next
                ' The rollback runs on success as well as in the error path.
                transaction.Rollback()
                Return MyData
            End Using
        Catch ex As Exception
            If transaction IsNot Nothing Then
                transaction.Rollback()
            End If
            MsgBox(ex.Message)
        End Try
        Return MyData
    End Function

    ''' <summary>
    ''' Returns the days taken for the employee's entries whose leave_from and leave_till equal
    ''' these dates exactly, in the employee's current leave_group and excluding leave_id 1006. Each
    ''' entry becomes one row per day, each row gets a fraction from leave_status, fn_WO_HO gives
    ''' each day's final value, and the values are summed.
    ''' </summary>
    Public Function fn_getTaken(ByRef connection As OleDb.OleDbConnection, ByRef command As OleDb.OleDbCommand, ByVal employee_id As Integer, ByVal FromDate As Date, ByVal ToDate As Date, Optional ByVal strDbType As String = "ACCESS") As Decimal
        Dim myDataSet As New DataSet
        Dim tempDaysTBN As String
        Dim dtTaken As Date
        Dim taken As Decimal
        Try
            fn_getTaken = 0
            command.Connection = connection
            tempDaysTBN = Create_RandomTableName() & "_TempTBNum"

            command.CommandText = "create table  " & tempDaysTBN & "(num number)"
            command.ExecuteNonQuery()
            ' The number table is filled from FromDate to a year past ToDate; the join below only
            ' needs offsets from 0 to the days between leave_from and leave_till.
            Month_Calender(connection, command, FromDate, ToDate.AddYears(1), tempDaysTBN, "num", "N")

            ' Full day maps to 1, half day to 0.5 and 3/4 day to 0.75, and any other status, null
            ' included, maps to 0.25; a three-day half-day leave gives three rows of 0.5, which
            ' sum to 1.5 before adjustment.
            command.CommandText = "SELECT   dateadd('d',b.num,a.leave_from) as strdate,switch(leave_status ='full day',1,leave_status='half day',0.5,leave_status='3/4 day',0.75,true,0.25) as MyTaken,a.id, a.employee_id, a.leave_group, a.leave_id, a.leave_from, a.leave_till, a.leave_status, a.taken, a.is_approved, a.approval_id, a.reason, a.start_time, a.end_time  FROM (emp_leave_entry AS a " +
                                " inner join " + tempDaysTBN + " b on (b.num between 0 and datediff('d',a.leave_from,a.leave_till)) ) " +
                                " where employee_id =" & employee_id.ToString & " and leave_id <>1006 and leave_group =(select leave_group from employees where employee_id=" & employee_id & ") and cdate(leave_from) =cdate('" & FromDate & "') and cdate(leave_till) =cdate('" & ToDate & "')"

            ' FromDate and ToDate enter the SQL in their default string form, so cdate has to read
            ' the current culture's date format.
            InitializeDataAdapter(command, "ACCESS")
            AccessDataAdapter.Fill(myDataSet, "MyTaken")
            command.CommandText = "DROP TABLE " & tempDaysTBN & ""
            command.ExecuteNonQuery()
            For counter = 0 To myDataSet.Tables("MyTaken").Rows.Count - 1
                dtTaken = CDate(myDataSet.Tables("MyTaken").Rows(counter).Item("strdate"))
                taken = Decimal.Parse(CStr(myDataSet.Tables("MyTaken").Rows(counter).Item("MyTaken")))
                ' Each day's fraction is replaced in place by fn_WO_HO's result for that date, so
                ' the sum below uses the adjusted values.
                myDataSet.Tables("MyTaken").Rows(counter).Item("MyTaken") = fn_WO_HO(connection, command, employee_id, dtTaken, taken, "ACCESS")

            Next
            ' Compute sums MyTaken over this employee's rows; with no rows the sum is DBNull and 0
            ' is returned. IIf evaluates both branches, so Compute runs twice.
            fn_getTaken = IIf(IsDBNull(myDataSet.Tables("MyTaken").Compute("Sum(MyTaken)", String.Format("employee_id = {0}", employee_id))), 0, myDataSet.Tables("MyTaken").Compute("Sum(MyTaken)", String.Format("employee_id = {0}", employee_id)))
            Return fn_getTaken

        Catch ex As Exception
            ' The error is passed on to the caller, which shows it.
            Throw
        End Try
    End Function
#End Region
End Module
