' Builds leave-balance and employee-list datasets from an Access database over OleDb, and decides
' whether a given leave day should count against an employee. sp_Leave_Detail_Sum expands each
' leave entry into one row per day in work tables. It asks fn_WO_HO to zero days that fall on a
' weekly off, a second weekly off (found by fn_II_WO) or a holiday, then sums the days and joins
' the totals with opening balances and employee master data. sp_Onduty_Emp returns the same
' employee master columns without leave figures, and both report functions narrow the rows by
' user_app_permission unless the user id is 1. Every read sets CommandText, calls
' InitializeDataAdapter with the command, then fills the shared AccessDataAdapter into a new named
' table of a DataSet.
Imports System.Data.OleDb
Imports Oracle.DataAccess.Client


Partial Module DalModuleFunction
#Region "Employee Leave(Init)"
    

    ''' <summary>
    ''' Returns a DataSet with three tables. MyTaken has one row per leave day with its raw weight.
    ''' TempTBDateTable has the same rows after weekly-off and holiday days are set to 0.
    ''' Master_info has one row per employee of leavegroup_id with opening, taken and balance. All
    ''' work runs under one transaction, which is rolled back at the end rather than committed.
    ''' </summary>
    Public Function sp_Leave_Detail_Sum(ByVal connectionString As String, ByVal leavegroup_id As Integer, Optional ByVal _user_id As Integer = 1, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim ds As New DataSet
        Dim tran As OleDb.OleDbTransaction
        ' Five work tables, each with its own random prefix from Create_RandomTableName: a number
        ' table for day offsets, per-day leave rows, per-employee taken totals, opening totals and
        ' the final employee summary.
        Dim strTempTableGroup As String = Create_RandomTableName() + "_TempTBNum"
        Dim strTempTableDateRange As String = Create_RandomTableName() + "_TempTBDateTable"
        Dim strTempTableDayTaken As String = Create_RandomTableName() + "_TempTBTaken"
        Dim strTempTableOpening As String = Create_RandomTableName() + "_TempTBTempOpening"
        Dim strMasterInfo As String = Create_RandomTableName() + "_Mater_info"
       

        ' The connection is disposed at the end of the Using block on every path, including after
        ' the catch.
        Using connection As New OleDb.OleDbConnection(connectionString)
            Dim command As New OleDbCommand()
            command.Connection = connection
            Try

                connection.Open()

                ' OleDb rejects commands on a connection with a pending local transaction unless
                ' they carry that transaction. Every query here, including those fn_WO_HO runs on
                ' this same command object, therefore goes through this enlisted command.
                tran = connection.BeginTransaction()
                command.Connection = connection
                command.Transaction = tran

                ' A leftover table with the same random name is dropped first, so CREATE TABLE
                ' cannot fail on a name clash.
                If TableExist(strTempTableGroup, connection) = True Then
                    command.CommandText = "DROP TABLE " + strTempTableGroup + ""
                    command.ExecuteNonQuery()
                End If


                ' The num column holds day offsets. The leave expansion joins num from 0 up to the
                ' leave's length in days, so a leave can only expand into as many days as this
                ' table has num values.
                command.CommandText = "create table  " + strTempTableGroup + "(num number)"
                command.ExecuteNonQuery()
                ' Month_Calender is given the first and last day of the current calendar year,
                ' this table and its num column.
                Call Month_Calender(connection, command, New Date(Now.Year, 1, 1), New Date(Now.Year, 12, 31), strTempTableGroup, "num", "N")


                'Temp table for Leave
                command.CommandText = "select b.employee_id, sum(iif(isnull(b.opening),0,b.opening)) as opening into " + strTempTableOpening + "  from emp_leave b group by b.employee_id"
                ' Sums opening per employee across all emp_leave rows, treating NULL as 0. The
                ' result is left-joined later, so employees without emp_leave rows still appear,
                ' with opening 0.
                command.ExecuteNonQuery()

                ' Expands each emp_leave_entry row, except leave_id 1006, into one row per
                ' calendar day from leave_from to leave_till inclusive; strdate is leave_from plus
                ' num. taken is the day weight from leave_status: 'full day' gives 1, 'half day'
                ' 0.5, '3/4 day' 0.75, and any other status 0.25. Example: a half-day entry from
                ' the 3rd to the 5th gives num 0, 1 and 2, so three rows of 0.5.
                command.CommandText = "SELECT a.employee_id,a.leave_id,a.leave_status, dateadd('d',b.num,a.leave_from) as strdate," + _
                                        "switch(leave_status ='full day',1,leave_status='half day',0.5,leave_status='3/4 day',0.75,true,0.25) as taken ," + _
                                        "a.leave_from as FromDate, a.leave_till as ToDate into " + strTempTableDateRange + " FROM (emp_leave_entry AS a  inner join " + strTempTableGroup + " b on (b.num between 0 and datediff('d',a.leave_from,a.leave_till))) where a.leave_id<>1006 "
                command.ExecuteNonQuery()


                ' SELECT INTO creates the table without a key. An autoincrement sno column is
                ' therefore added to give each day row a unique id for the per-row UPDATE in the
                ' loop.
                command.CommandText = "alter table " + strTempTableDateRange + " add column sno autoincrement"
                command.ExecuteNonQuery()

                ' MyTaken is read before the loop, so it keeps the unadjusted weights. The loop
                ' reads these rows and writes the adjusted values back to the database table, not
                ' to this DataTable.
                command.CommandText = "select * from " + strTempTableDateRange + ""
                InitializeDataAdapter(command, "ACCESS")
                AccessDataAdapter.Fill(ds, "MyTaken")

                Dim dt As Date

                Dim strDayTaken As Integer
                Dim strEmpID As Integer
                Dim strtaken As Decimal

                ' For each day row, fn_WO_HO returns the weight unchanged, or 0 when that day is a
                ' weekly off, a second weekly off or a holiday for the employee. Example: a
                ' three-day full-day leave whose middle day is a holiday ends with taken values 1,
                ' 0 and 1, which sum to 2.
                For i As Integer = 0 To ds.Tables("MyTaken").Rows.Count - 1
                    ' Each row supplies the day, its raw weight, the employee and the sno key used
                    ' by the UPDATE.
                    dt = CDate(ds.Tables("MyTaken").Rows(i).Item("strdate"))
                    strtaken = IIf(IsDBNull(Decimal.Parse(ds.Tables("MyTaken").Rows(i).Item("taken"))) = True, 0, Decimal.Parse(ds.Tables("MyTaken").Rows(i).Item("taken")))
                    strEmpID = Integer.Parse(ds.Tables("MyTaken").Rows(i).Item("employee_id"))
                    strDayTaken = Integer.Parse(ds.Tables("MyTaken").Rows(i).Item("sno"))

                    ' fn_WO_HO is evaluated before CommandText is assigned, so the queries it runs
                    ' on this same command finish before the UPDATE text replaces them.
                    ' InvariantCulture keeps the decimal point as '.' in the SQL literal, for
                    ' example 0.5 rather than 0,5 under a comma-decimal culture.
                    command.CommandText = "update " + strTempTableDateRange + " set taken = " & _
                                                      fn_WO_HO(connection, command, strEmpID, dt, strtaken, "ACCESS").ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                                          " where sno =" & strDayTaken.ToString

                    command.ExecuteNonQuery()

                Next


                ' Sums the adjusted daily weights per employee; this becomes the taken figure in
                ' the summary. Employees with no leave days have no row here and get taken 0
                ' through the left join.
                command.CommandText = "select dt.employee_id, sum(dt.taken)as taken into " + strTempTableDayTaken + " from " + strTempTableDateRange + " dt  group by dt.employee_id"
                command.ExecuteNonQuery()

                ' TempTBDateTable is read after the UPDATEs, so unlike MyTaken it holds the
                ' adjusted weights.
                command.CommandText = "select * from " + strTempTableDateRange + " "
                InitializeDataAdapter(command, "ACCESS")
                AccessDataAdapter.Fill(ds, "TempTBDateTable")

                ' User id 1 sees every employee of the leave group. Any other user id gets the
                ' same columns, but only for employees whose company, branch, department,
                ' designation and category each have a matching user_app_permission row for that
                ' user.
                If _user_id = 1 Then
                    ' The inner joins drop employees that lack a branch, department, designation,
                    ' category or company row. balance is opening minus taken, both with NULL read
                    ' as 0 and formatted 'standard'. assigned is 1 only when opening is above 0.
                    ' row_num left-pads numeric employee codes with zeros to 49 characters so that
                    ' text order follows numeric order: code 7 becomes 48 zeros then 7, and code
                    ' 12 becomes 47 zeros then 12, so 7 sorts first. Non-numeric codes are kept as
                    ' trimmed text.
                    command.CommandText = "select distinct trim(a.employee_code) as  [Employee Code],trim(a.card_no) as card_no, (trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name],  " & _
                                            "iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], " & _
                                            "trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(e.name)  as category,a.comp_id,trim(a.Gender) as Gender," & _
                                            "format(format(a.birth_date,'short date'),'dd/mm/yyyy') as [Birth Date], " & _
                                            "format(format(a.join_date,'short date'),'dd/mm/yyyy') as [Joining Date],format(format(a.left_date,'short date'),'dd/mm/yyyy') as  [Left Date]," & _
                                            leavegroup_id.ToString & " as leave_group " & _
                                            ",a.employee_id, format( iif(isnull(ff.taken),0,ff.taken),'standard') as taken," & _
                                            "format(iif(isnull(k.opening),0,k.opening),'standard') as opening, format((format(iif(isnull(k.opening),0,k.opening),'standard')-(format(iif(isnull(ff.taken),0,ff.taken),'standard'))),'standard') as balance," & _
                                            "iif(k.opening >0 ,1,0) as assigned ,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code)) as row_num into  " & strMasterInfo & _
                                            "  from (((((((employees a inner join branch_master b on a.branch_id=b.id ) " & _
                                            "inner join emp_common_master c on (a.department_id=c.id and c.tag_type='department' ))inner join emp_common_master d on (a.designation_id=d.id and d.tag_type='designation' ) )inner join category_master_tra e on (a.category_id=e.id)) " & _
                                            "inner join company_detail f on a.comp_id=f.id )  left join " + strTempTableDayTaken + " ff on (ff.employee_id = a.employee_id )) " & _
                                            "left join " + strTempTableOpening + " k on k.employee_id = a.employee_id ) where a.leave_group=" & leavegroup_id.ToString & " order by" & _
                                            " iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))"
                Else
                    ' Each of the five user_app_permission aliases checks one master_tag against
                    ' the matching employee column; missing permission for any one of them removes
                    ' the employee. The result goes into the same summary table as the other
                    ' branch, so the code after End If does not depend on which branch ran.
                    command.CommandText = "select distinct trim(a.employee_code) as  [Employee Code],trim(a.card_no) as card_no, (trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name]," & _
                                            "  iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], " & _
                                            "trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(e.name)  as category,a.comp_id,trim(a.Gender) as Gender,format(format(a.birth_date,'short date'),'dd/mm/yyyy') as [Birth Date], " & _
                                            "format(format(a.join_date,'short date'),'dd/mm/yyyy') as [Joining Date],format(format(a.left_date,'short date'),'dd/mm/yyyy') as  [Left Date]," & _
                                            leavegroup_id.ToString & " as leave_group " & _
                                            ",a.employee_id, format( iif(isnull(ff.taken),0,ff.taken),'standard') as taken," & _
                                            "format(iif(isnull(k.opening),0,k.opening),'standard') as opening, format((format(iif(isnull(k.opening),0,k.opening),'standard')-(format(iif(isnull(ff.taken),0,ff.taken),'standard'))),'standard') as balance," & _
                                            "iif(k.opening >0 ,1,0) as assigned ,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code)) as row_num into  " & strMasterInfo & _
                                            "  from ((((((((((((employees a inner join branch_master b on a.branch_id=b.id ) " & _
                                            "inner join emp_common_master c on (a.department_id=c.id and c.tag_type='department' ))inner join emp_common_master d on (a.designation_id=d.id and d.tag_type='designation' ) ) " & _
                                            "inner join category_master_tra e on (a.category_id=e.id)) inner join company_detail f on a.comp_id=f.id )  " & _
                                            "inner join user_app_permission g on (g.master_id = a.comp_id and g.userid = " + CStr(_user_id) + " and g.master_tag='company'))" & _
                                            "inner join user_app_permission h on (h.master_id = a.branch_id and h.userid =  " + CStr(_user_id) + "  and h.master_tag='branch'))" & _
                                            " inner join user_app_permission i on (i.master_id = a.department_id and i.userid =  " + CStr(_user_id) + "  and i.master_tag='department' )) " & _
                                            "inner join user_app_permission j on (j.master_id = a.designation_id and j.userid =  " + CStr(_user_id) + "  and j.master_tag='designation' )) " & _
                                            "inner join user_app_permission kj on (kj.master_id = a.category_id and kj.userid = " + CStr(_user_id) + "  and kj.master_tag='CATEGORY'))  left join " + strTempTableDayTaken + " ff on (ff.employee_id = a.employee_id )) " & _
                                            "left join " + strTempTableOpening + " k on k.employee_id = a.employee_id ) where a.leave_group=" & leavegroup_id.ToString & " order by " & _
                                            "iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))"
                End If


                ' Runs the SELECT INTO that creates the summary table, then reads it back as
                ' Master_info.
                command.ExecuteNonQuery()
                command.CommandText = "select * from " + strMasterInfo + ""
                InitializeDataAdapter(command, "ACCESS")
                AccessDataAdapter.Fill(ds, "Master_info")

                ' The DataSet already holds all three tables at this point, so the returned result
                ' does not depend on anything written under the transaction being kept.
                tran.Rollback()
                Return ds
            Catch e As Exception
                ' The exception is caught and not rethrown. The work is rolled back, and execution
                ' falls through to return the DataSet as filled so far, which may hold none or
                ' only some of the three tables.
                If tran IsNot Nothing Then tran.Rollback()
            End Try
        End Using
        Return ds
    End Function
    ''' <summary>
    ''' Returns Master_info: one row per employee with code, card number, names, branch, department,
    ''' designation, category, company id, gender and dd/mm/yyyy dates, ordered by the zero-padded
    ''' row_num. It only reads, under a transaction that is committed on success.
    ''' </summary>
    Public Function sp_Onduty_Emp(ByVal connectionString As String, Optional ByVal _user_id As Integer = 1, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim ds As New DataSet
        Dim tran As OleDb.OleDbTransaction


        Using connection As New OleDb.OleDbConnection(connectionString)
            Dim command As New OleDbCommand()
            command.Connection = connection
            Try

                connection.Open()

                tran = connection.BeginTransaction()
                command.Connection = connection
                command.Transaction = tran


                ' The user split matches sp_Leave_Detail_Sum: user id 1 gets all employees with
                ' complete master joins, and other users get only those covered by all five
                ' permission tags.
                If _user_id = 1 Then

                    ' Unlike the leave summary, no leave_group filter is applied, so every
                    ' employee with complete master joins is listed.
                    command.CommandText = "select distinct trim(a.employee_code) as [Employee Code],trim(a.card_no) as card_no,(trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], " & _
                                 "iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], " & _
                                 "trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(e.name)  as category,a.comp_id,trim(a.Gender) as Gender,format(format(a.birth_date,'short date'),'dd/mm/yyyy') as [Birth Date], " & _
                                 "format(format(a.join_date,'short date'),'dd/mm/yyyy') as [Joining Date],format(format(a.left_date,'short date'),'dd/mm/yyyy') as  [Left Date],a.employee_id," & _
                                 "iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  as row_num from (((((employees a inner join branch_master b on a.branch_id=b.id ) " & _
                                 "inner join emp_common_master c on (a.department_id=c.id and c.tag_type='department' ))inner join emp_common_master d on (a.designation_id=d.id and d.tag_type='designation' ) )inner join category_master_tra e on (a.category_id=e.id)) " & _
                                 "inner join company_detail f on a.comp_id=f.id )  Order By " & _
                                 " iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  " & _
                                 " asc "


                Else


                    ' The columns and ordering match the branch above, so callers get the same
                    ' Master_info shape whichever branch ran.
                    command.CommandText = "select distinct trim(a.employee_code) as [Employee Code],trim(a.card_no) as card_no,(trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], " & _
                                        "iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], " & _
                                        "trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(e.name)  as category,a.comp_id,trim(a.Gender) as Gender," & _
                                        "format(format(a.birth_date,'short date'),'dd/mm/yyyy') as [Birth Date], " & _
                                        "format(format(a.join_date,'short date'),'dd/mm/yyyy') as [Joining Date],format(format(a.left_date,'short date'),'dd/mm/yyyy') as  [Left Date],a.employee_id," & _
                                        "iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  as row_num  " & _
                                        "from  (((((((((employees a inner join branch_master b on a.branch_id=b.id ) " & _
                                        "inner join emp_common_master c on (a.department_id=c.id and c.tag_type='department' ))inner join emp_common_master d on (a.designation_id=d.id and d.tag_type='designation' ) )inner join category_master_tra e on (a.category_id=e.id)) " & _
                                        "inner join company_detail f on a.comp_id=f.id ) " & _
                                        "inner join user_app_permission g on (g.master_id = a.comp_id and g.userid = " + _user_id.ToString + " and g.master_tag='company'))" & _
                                        "inner join user_app_permission h on (h.master_id = a.branch_id and h.userid =  " + _user_id.ToString + "  and h.master_tag='branch'))" & _
                                        " inner join user_app_permission i on (i.master_id = a.department_id and i.userid =  " + _user_id.ToString + "  and i.master_tag='department' )) " & _
                                        "inner join user_app_permission j on (j.master_id = a.designation_id and j.userid =  " + _user_id.ToString + "  and j.master_tag='designation' )) " & _
                                        "inner join user_app_permission k on (k.master_id = a.category_id and k.userid =  " + _user_id.ToString + "  and k.master_tag='CATEGORY')  Order By " & _
                                        " iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  " & _
                                        " asc "

                End If

                ' There is no SELECT INTO here; the query result is read straight into the
                ' DataSet.
                InitializeDataAdapter(command, "ACCESS")
                AccessDataAdapter.Fill(ds, "Master_info")

                tran.Commit()
                Return ds
            Catch e As Exception
                ' Errors are swallowed after rollback. The caller then gets the DataSet with
                ' whatever Fill managed to load, possibly nothing.
                If tran IsNot Nothing Then tran.Rollback()
            End Try
        End Using
        Return ds
    End Function
#End Region

    ''' <summary>
    ''' Takes one leave day's weight and returns it unchanged, or 0 when the day is a weekly off or
    ''' a holiday for the employee; this version opens its own connection. Two category rule checks
    ''' gate the tests: an applied rule 25 enables the weekly-off tests, and an applied rule 26
    ''' enables the holiday test.
    ''' </summary>
    Public Function fn_WO_HO(ByVal connectionString As String, ByVal employee_id As Integer, ByVal dtDate As Date, ByVal taken As Decimal, ByVal Optional strDbType As String = "ACCESS") As Decimal
        Dim Check_Shift As Integer
        Dim Check_weekName As Integer
        Dim chkHoliday As Integer
        Dim holidayOff As Integer
        Dim secOff As Integer

        ' The function name doubles as the result variable. It starts at taken and is only ever
        ' set to 0, so once either block zeroes it, the later block cannot restore it.
        fn_WO_HO = taken
        Dim ds As New DataSet
        Using connection As New OleDb.OleDbConnection(connectionString)
            Dim command As New OleDbCommand

            Try
                connection.Open()
                command.Connection = connection

                ' OleDb binds these by position, not by name, and they stay on the command for
                ' every query below. Each query names @employee_id before @dtDate, so the binding
                ' order matches.
                command.Parameters.Add("@employee_id", OleDbType.Integer, 32).Value = employee_id
                command.Parameters.Add("@dtDate", OleDbType.Date, 16).Value = dtDate
                command.Parameters.Add("@taken", OleDbType.Decimal, 18).Value = taken


                ' Counts applied rule 25 rows on the employee's category. The count is stored in
                ' holidayOff, and that variable is reused later for the holiday rule.
                command.CommandText = "select count(*) from category_master_tra a inner join employees b on a.id=b.category_id where b.employee_id=@employee_id and a.rule_id =25 and a.applied =1"
                InitializeDataAdapter(command, "ACCESS")
                AccessDataAdapter.Fill(ds, "weeklyoff")
                ' Each query fills a new table name, because filling an existing name would merge
                ' rows and Rows(0) could return an earlier count.
                holidayOff = Integer.Parse(ds.Tables("weeklyoff").Rows(0).Item(0).ToString)
                'weekly off--------------------------------
                If holidayOff > 0 Then
                    ' A scheduled shift 1001 or 1002 on this date is enough on its own to zero the
                    ' day.
                    command.CommandText = "select count(*) from emp_shift_schedule where employee_id =@employee_id and month_date =@dtDate and (shift_id=1001 or shift_id=1002)"
                    InitializeDataAdapter(command, "ACCESS")
                    AccessDataAdapter.Fill(ds, "Count1")
                    Check_Shift = Integer.Parse(ds.Tables("Count1").Rows(0).Item(0).ToString)

                    ' Compares the date's full weekday name, from the Access format 'dddd', with
                    ' the category's first_weekly_off text. The stored value must therefore match
                    ' the weekday name exactly as Access formats it.
                    command.CommandText = "select count(*)  from category_master_tra b inner join employees a on b.id = a.category_id where a.employee_id =@employee_id and " + _
                                            "   format(@dtDate,'dddd')=b.first_weekly_off"
                    InitializeDataAdapter(command, "ACCESS")
                    AccessDataAdapter.Fill(ds, "Count2")
                    Check_weekName = Integer.Parse(ds.Tables("Count2").Rows(0).Item(0).ToString)
                    ' fn_II_WO opens a separate connection with the same connection string. It
                    ' returns 1 when the date is a configured second weekly off.
                    secOff = Convert.ToInt32(fn_II_WO(connectionString, employee_id, dtDate, "ACCESS"))


                    ' Any one of the three checks zeroes the day.
                    If Check_Shift > 0 Or Check_weekName > 0 Or secOff > 0 Then
                        fn_WO_HO = 0
                    End If

                End If
                'holiday off--------------------
                command.CommandText = "select count(*) from category_master_tra a inner join employees b on a.id=b.category_id where b.employee_id=@employee_id and a.rule_id =26 and a.applied =1"
                ' Counts applied rule 26 rows on the category; the holiday calendar is consulted
                ' only when this count is positive.
                InitializeDataAdapter(command, "ACCESS")
                AccessDataAdapter.Fill(ds, "holidayoff")
                holidayOff = Integer.Parse(ds.Tables("holidayoff").Rows(0).Item(0).ToString)
                If holidayOff > 0 Then
                    ' Matches the date against holiday_master rows linked through
                    ' holidaygroup_master to the employee's holiday_group.
                    command.CommandText = "select count(*)  from ((holiday_master  a inner join holidaygroup_master b on a.id = b.holiday_id )inner join employees c" & _
                                        " on( c.holiday_group = b.id and c.employee_id =@employee_id )) where a.holiday_date= cdate(@dtDate)"
                    InitializeDataAdapter(command, "ACCESS")
                    AccessDataAdapter.Fill(ds, "Count3")
                    chkHoliday = Integer.Parse(ds.Tables("Count3").Rows(0).Item(0).ToString)
                    If chkHoliday > 0 Then
                        fn_WO_HO = 0
                    End If

                End If
                'end holiday----------------------------
                Return fn_WO_HO
            Catch ex As OleDb.OleDbException
                ' Only OleDbException is rewrapped, as a plain Exception that carries ex's message
                ' and ex's own inner exception rather than ex. Other exceptions propagate
                ' unchanged.
                Throw New Exception(ex.Message, ex.InnerException)
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Applies the same rules and gives the same result as the connection-string overload, but runs
    ''' on the caller's open connection and command; sp_Leave_Detail_Sum calls it inside its loop.
    ''' Values are written into the SQL text instead of being bound as parameters. The command's
    ''' CommandText is left set to the last query run here.
    ''' </summary>
    Public Function fn_WO_HO(ByRef connection As OleDb.OleDbConnection, ByRef command As OleDb.OleDbCommand, ByVal employee_id As Integer, ByVal dtDate As Date, ByVal taken As Decimal, ByVal Optional strDbType As String = "ACCESS") As Decimal
        Dim Check_Shift As Integer
        Dim Check_weekName As Integer
        Dim chkHoliday As Integer
        Dim holidayOff As Integer
        Dim secOff As Integer


        fn_WO_HO = taken
        Dim ds As New DataSet
        Try
            ' Only the connection is reassigned. The command's existing Transaction stays as the
            ' caller set it, which keeps these reads valid inside the caller's open transaction.
            command.Connection = connection
            command.CommandText = "select count(*) from category_master_tra a inner join employees b on a.id=b.category_id where b.employee_id=" + employee_id.ToString + " and a.rule_id =25 and a.applied =1"
            InitializeDataAdapter(command, "ACCESS")
            AccessDataAdapter.Fill(ds, "weeklyoff")
            holidayOff = Integer.Parse(ds.Tables("weeklyoff").Rows(0).Item(0).ToString)
            'weekly off--------------------------------
            If holidayOff > 0 Then
                ' dtDate is turned into text by the string concatenation and read back by CDATE.
                ' Both conversions therefore depend on the current date settings of the process
                ' and of the Access engine.
                command.CommandText = "select count(*) from emp_shift_schedule where employee_id =" + employee_id.ToString + " and month_date =CDATE('" + dtDate + "') and (shift_id=1001 or shift_id=1002)"
                InitializeDataAdapter(command, "ACCESS")
                AccessDataAdapter.Fill(ds, "Count1")
                Check_Shift = Integer.Parse(ds.Tables("Count1").Rows(0).Item(0).ToString)

                command.CommandText = "select count(*)  from category_master_tra b inner join employees a on b.id = a.category_id where a.employee_id =" + employee_id.ToString + " and " + _
                                        "   format(CDATE('" + dtDate + "'),'dddd')=b.first_weekly_off"
                InitializeDataAdapter(command, "ACCESS")
                AccessDataAdapter.Fill(ds, "Count2")
                Check_weekName = Integer.Parse(ds.Tables("Count2").Rows(0).Item(0).ToString)
                ' Passes this connection and command on to fn_II_WO, so no second connection is
                ' opened here.
                secOff = Convert.ToInt32(fn_II_WO(connection, command, employee_id, dtDate, "ACCESS"))


                If Check_Shift > 0 Or Check_weekName > 0 Or secOff > 0 Then
                    fn_WO_HO = 0
                End If

            End If
            'holiday off--------------------
            command.CommandText = "select count(*) from category_master_tra a inner join employees b on a.id=b.category_id where b.employee_id=" + employee_id.ToString + " and a.rule_id =26 and a.applied =1"
            InitializeDataAdapter(command, "ACCESS")
            AccessDataAdapter.Fill(ds, "holidayoff")
            ' holidayOff is reused for the rule 26 count. The weekly-off outcome already sits in
            ' fn_WO_HO and is not reset.
            holidayOff = Integer.Parse(ds.Tables("holidayoff").Rows(0).Item(0).ToString)
            If holidayOff > 0 Then
                ' Uses the same text conversion of dtDate as the weekly-off queries.
                command.CommandText = "select count(*)  from ((holiday_master  a inner join holidaygroup_master b on a.id = b.holiday_id )inner join employees c" & _
                                          " on( c.holiday_group = b.id and c.employee_id =" + employee_id.ToString + " )) where a.holiday_date= cdate('" + dtDate + "')"
                InitializeDataAdapter(command, "ACCESS")
                AccessDataAdapter.Fill(ds, "Count3")
                chkHoliday = Integer.Parse(ds.Tables("Count3").Rows(0).Item(0).ToString)
                If chkHoliday > 0 Then
                    fn_WO_HO = 0
                End If

            End If
            'end holiday----------------------------
            Return fn_WO_HO
        Catch ex As OleDb.OleDbException
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function
    ''' <summary>
    ''' Returns 1 when the query below matches dtDate among the days of the category's second
    ''' weekly off, in the weeks that its secondweeklyoff_tra rows tick, of the employee's
    ''' attendance period, otherwise 0. Uses its own connection and no transaction.
    ''' </summary>
    Public Function fn_II_WO(ByVal connectionString As String, ByVal employee_id As Integer, ByVal dtDate As Date, ByVal Optional strDbType As String = "ACCESS") As Decimal
        Dim category_id As Integer
        Dim ds As DataSet
        Dim strDate As Date
        Dim endDate As Date
        ' Defaults to 0; only a positive count from the final query sets it to 1.
        fn_II_WO = 0
        ds = New DataSet
        Dim strFirstDate As String
        Dim strSecDate As String
        Dim strSelectDate As String
        Dim weekStartDay As Integer
        Dim weekOffs As String
        Dim outVal As Integer

        Using connection As New OleDb.OleDbConnection(connectionString)
            Dim command As New OleDbCommand

            ' The number table gets a random name for this call and is dropped once the count has
            ' been read.
            Dim strDayTable As String = Create_RandomTableName() + "_TempTBNum"
            Dim strtempDay As String = Create_RandomTableName() + "_TempDays"
            Dim strtempWeek As String = Create_RandomTableName() + "_TempWeek"

            Try
                connection.Open()
                command.Connection = connection

                ' Only @employee_id is bound. The later queries put category_id and the dates into
                ' the SQL text directly.
                command.Parameters.Add("@employee_id", OleDbType.Integer, 32).Value = employee_id


                ' Takes the employee's category id, with NULL read as 0. If the employee is not
                ' found, the result has no rows and Rows(0) throws an IndexOutOfRangeException,
                ' which the OleDbException handler below does not catch.
                command.CommandText = "select top 1 iif(isnull(id),0,id)  from category_master_tra b inner join employees a on b.id = a.category_id where a.employee_id =@employee_id "
                InitializeDataAdapter(command, "ACCESS")
                AccessDataAdapter.Fill(ds, "category_id")
                category_id = Integer.Parse(ds.Tables("category_id").Rows(0).Item(0).ToString)

                ' A NULL second_weekly_off becomes 'None', which matches no weekday name, so the
                ' final count is 0 and the result stays 0.
                command.CommandText = "select top 1 iif(isnull(second_weekly_off),'None',second_weekly_off) from category_master_tra where id=" + category_id.ToString + ""
                InitializeDataAdapter(command, "ACCESS")
                AccessDataAdapter.Fill(ds, "secondWkDay")
                weekOffs = ds.Tables("secondWkDay").Rows(0).Item(0).ToString

                ' The day of att_start_date sets the day of the month on which each attendance
                ' period starts; it defaults to 1 when NULL.
                command.CommandText = "select top 1 iif(isnull(day(att_start_date)),1,day(att_start_date)) from category_master_tra where  id=" + category_id.ToString + ""
                InitializeDataAdapter(command, "ACCESS")
                AccessDataAdapter.Fill(ds, "monthStartDay")
                weekStartDay = Integer.Parse(ds.Tables("monthStartDay").Rows(0).Item(0).ToString)
                'take fromdate
                Dim periodMonth As Date = New Date(dtDate.Year, dtDate.Month, 1)
                ' If dtDate falls before the period's start day in its month, it belongs to the
                ' period that began the month before. The start day is capped at the month's
                ' length, so a start day of 31 is read as 28 in a 28-day February.
                If dtDate.Day < Math.Min(weekStartDay, Date.DaysInMonth(dtDate.Year, dtDate.Month)) Then periodMonth = periodMonth.AddMonths(-1)
                ' strDate is the capped start day within periodMonth. Example: start day 26 and a
                ' date on the 10th give a period from the 26th of the previous month to the 25th
                ' of the date's month. Start day 1 gives the first to the last day of the date's
                ' month. Start day 31 and the 10th of a 28-day February give the 31st of January
                ' to the 27th of February.
                strDate = periodMonth.AddDays(Math.Min(weekStartDay, Date.DaysInMonth(periodMonth.Year, periodMonth.Month)) - 1)
                'tal todate
                Dim nextMonth As Date = periodMonth.AddMonths(1)
                ' Subtracting 2 from the next month's capped start day gives the day before the
                ' next period starts.
                endDate = nextMonth.AddDays(Math.Min(weekStartDay, Date.DaysInMonth(nextMonth.Year, nextMonth.Month)) - 2)
               

                ' Dates are built as year-month-day text for CDATE in the SQL, so the literal does
                ' not depend on the day and month order of the current culture.
                strFirstDate = strDate.Year.ToString & "-" & strDate.Month.ToString & "-" & strDate.Day.ToString

                strSecDate = endDate.Year.ToString & "-" & endDate.Month.ToString & "-" & endDate.Day.ToString

                strSelectDate = dtDate.Year.ToString & "-" & dtDate.Month.ToString & "-" & dtDate.Day.ToString


                'create temp table------------------------
                If TableExist(strDayTable, connection) = True Then
                    command.CommandText = "DROP TABLE " + strDayTable + ""
                    command.ExecuteNonQuery()
                End If

                command.CommandText = "create table  " + strDayTable + "(num number)"
                command.ExecuteNonQuery()

                ' The query below needs num values from 0 up to the number of days between strDate
                ' and endDate; Month_Calender is given that span, this table and its num column.
                Call Month_Calender(connection, command, strDate, endDate, strDayTable, "num", "N")
                'end Temp table------------------------
                command.CommandText = "select count(*) from (select x.*,(select count(*) from" & _
                                      " (select  *  from ( select 1 as category_id" & _
                                       " ,a.dt, format(a.dt,'dddd') as day_name from(select dateadd('d',num,cdate('" + strFirstDate + "')) " & _
                                       " as dt from " + strDayTable + " where num between 0 and  datediff('d',cdate('" + strFirstDate + "'),cdate('" + strSecDate + "')))  a" & _
                                       " where format(a.dt,'dddd') = '" + weekOffs + "')  as M)where dt <=x.dt)" & _
                                       " as week_no    from (select  *  from ( select 1 as category_id" & _
                                        " ,a.dt, format(a.dt,'dddd') as day_name from(select dateadd('d',num,cdate('" + strFirstDate + "')) " & _
                                        " as dt from " + strDayTable + " where num between 0 and  datediff('d',cdate('" + strFirstDate + "'),cdate('" + strSecDate + "')))  a" & _
                                        " where format(a.dt,'dddd') = '" + weekOffs + "')  as M) as x " & _
                                         " union select category_id,dt,day_name,100 as week_no from (select  *  from ( select 1 as category_id" & _
                                        " ,a.dt, format(a.dt,'dddd') as day_name from(select dateadd('d',num,cdate('" + strFirstDate + "')) " & _
                                        " as dt from " + strDayTable + " where num between 0 and  datediff('d',cdate('" + strFirstDate + "'),cdate('" + strSecDate + "')))  a" & _
                                        " where format(a.dt,'dddd') = '" + weekOffs + "')  as M)  where dt = (select max(dt)" & _
                                        " from (select  *  from ( select 1 as category_id" & _
                                        " ,a.dt, format(a.dt,'dddd') as day_name from(select dateadd('d',num,cdate('" + strFirstDate + "')) " & _
                                        " as dt from " + strDayTable + " where num between 0 and  datediff('d',cdate('" + strFirstDate + "'),cdate('" + strSecDate + "')))  a" & _
                                        " where format(a.dt,'dddd') = '" + weekOffs + "')  as M)))" & _
                                        " MM where MM.category_id =1 and " & _
                                        " dt =cdate('" + strSelectDate + "') and week_no in (select c.weekday_no from secondweeklyoff_tra c inner join category_master_tra b on (c.category_id=b.id and c.date_apply=b.applicable_date) where b.id=" + category_id.ToString + ")"

                ' The query lists every date in the period whose weekday name equals weekOffs.
                ' Each gets week_no, its 1-based position among those dates, found by counting the
                ' matching dates up to it, and the union adds the latest such date again with
                ' week_no 100. The count is the number of rows for dtDate whose week_no appears in
                ' the category's secondweeklyoff_tra weekday_no list at its applicable_date.
                ' Example: if weekOffs is Saturday and the period holds five Saturdays, the 2nd
                ' Saturday matches when weekday_no 2 is listed, and the 5th matches for 5 or 100.
                InitializeDataAdapter(command, "ACCESS")
                AccessDataAdapter.Fill(ds, "Master_info")
                outVal = Integer.Parse(ds.Tables("Master_info").Rows(0).Item(0).ToString)
                ' Removes the number table once the count has been read.
                command.CommandText = "DROP TABLE " + strDayTable + ""
                command.ExecuteNonQuery()

                If outVal > 0 Then
                    fn_II_WO = 1
                End If
                Return fn_II_WO
            Catch ex As OleDb.OleDbException
                Throw New Exception(ex.Message, ex.InnerException)
            End Try
        End Using
    End Function
End Module
