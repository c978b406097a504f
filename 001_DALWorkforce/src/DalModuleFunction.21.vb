' Builds attendance report datasets from finalday_attendance for the employees listed in a
' caller-supplied table, using OleDb and Access SQL. Each function opens its own connection and
' transaction and copies the matching attendance rows into randomly named work tables with SELECT
' INTO. It then works out per-employee figures in those tables and fills a final joined query into
' a DataSet table named Salary_Report. The timing function numbers each employee's rows in memory
' and passes them to BlukInsert_Table before its report query; the summary function first computes
' present, absent and leave totals and left-joins them. Both functions drop the caller's employee
' table when they finish, so that table can be used for one call only.
Imports System.Data.OleDb
Partial Module DalModuleFunction
#Region "SP_Reporting OleDb Function"


    ''' <summary>
    ''' Returns the Salary_Report table with one row per employee per attendance day for the metric
    ''' chosen by Tag, plus one 'Total' row per employee. Tag is upper-cased before matching, so
    ''' 'overtime' and 'OVERTIME' select the same branch.
    ''' </summary>
    Public Function MySP_PerformanceReg_Timing(ByVal connectionString As String, ByVal Emp_TableNm As String, ByVal dt_Start As Date, ByVal dt_End As Date, ByVal Tag As String, Optional ByVal strDbType As String = "ACCESS") As DataSet

        Dim DsResult As New DataSet
        Dim arrDates As Integer
        Dim arrDateCtr As Integer
        Dim ds As Integer
        Dim newDate As Date

        Dim strEmp_tbl As String = Emp_TableNm
        Dim dtresult As New DataTable
        Dim dtA As New DataTable
        ' Name of the work table that the SELECT INTO below creates; the numbering step and the
        ' report query both read it.
        Dim strCountedDays As String = Create_RandomTableName() + "_finalday"

        Dim rCtr As Integer
        Dim ddCtr As Integer
        ' Counts how many rows of the current employee have been seen so far while row_order is
        ' assigned.
        Dim overFlown As Integer = 0

        Dim rank As Integer
        Dim empId As Integer

        Using dbConnection As New OleDbConnection(connectionString)

            Dim dbCommand As New OleDbCommand()
            ' Stays Nothing if Open fails, which is why the Catch and Finally blocks test it
            ' before rolling back.
            Dim transaction As OleDbTransaction

            Try

                dbConnection.Open()
                transaction = dbConnection.BeginTransaction()


                dbCommand.Connection = dbConnection
                dbCommand.Transaction = transaction
                ' OleDb binds parameters by position, not by name, so these two must be added in
                ' the order that @dt_Start and @dt_End appear in the SQL text.
                dbCommand.Parameters.Add("@dt_Start", OleDbType.Date, 10).Value = dt_Start
                dbCommand.Parameters.Add("@dt_End", OleDbType.Date, 10).Value = dt_End

                ' Each timing tag copies its own minute column into the work table under the
                ' shared name ot_minute. Arrival tags use shift_late_minute and departure tags use
                ' early_dep_minute. This lets the numbering loop and the report queries handle all
                ' of them the same way. row_order starts at 0 and is filled in below.
                Select Case Tag.ToUpper
                    Case "EARLY_ARR", "LATE_ARR"
                        dbCommand.CommandText = "select a.emp_id,a.att_month,a.shift_late_minute as ot_minute, 0 as row_order into " & strCountedDays & " from finalday_attendance a inner join " & strEmp_tbl & " as b on  a.emp_id=b.emp_id where (a.att_month between Cdate(@dt_Start) and Cdate(@dt_End))"
                        dbCommand.ExecuteNonQuery()
                    Case "EARLY_DEP", "LATE_DEP"
                        dbCommand.CommandText = "select a.emp_id,a.att_month,a.early_dep_minute as ot_minute, 0 as row_order into " & strCountedDays & " from finalday_attendance a inner join " & strEmp_tbl & " as b on  a.emp_id=b.emp_id where (a.att_month between Cdate(@dt_Start) and Cdate(@dt_End))"
                        dbCommand.ExecuteNonQuery()
                    Case "OVERTIME"
                        dbCommand.CommandText = "select a.emp_id,a.att_month,a.ot_minute, 0 as row_order into " & strCountedDays & " from finalday_attendance a inner join " & strEmp_tbl & " as b on  a.emp_id=b.emp_id where (a.att_month between Cdate(@dt_Start) and Cdate(@dt_End))"
                        dbCommand.ExecuteNonQuery()
                    ' ABSENT keeps work_id and day_status instead of minutes, because its report
                    ' query turns those two fields into day fractions.
                    Case "ABSENT"
                        dbCommand.CommandText = "select a.emp_id,a.att_month,a.work_id,a.day_status, 0 as row_order into " & strCountedDays & " from finalday_attendance a inner join " & strEmp_tbl & " as b on  a.emp_id=b.emp_id where (a.att_month between Cdate(@dt_Start) and Cdate(@dt_End))"
                        dbCommand.ExecuteNonQuery()
                End Select

                ' Sorting by emp_id and then att_month puts each employee's days together in date
                ' order, which the numbering loop depends on. A Tag outside the six cases above
                ' creates no work table, so this read raises an error and control passes to the
                ' Catch.
                dbCommand.CommandText = "select * from " & strCountedDays & " order by emp_id, att_month"

                InitializeDataAdapter(dbCommand, "ACCESS")
                dtresult = New DataTable
                AccessDataAdapter.Fill(dtresult)
                overFlown = 0
                ' Gives each employee's rows the numbers 1..n in date order. Trace for an employee
                ' with three rows: the first and second rows each see the same emp_id next, so
                ' overFlown goes to 1 and then 2 and they get 1 and 2. The third row sees a
                ' different emp_id next, so it gets overFlown+1 = 3 and the counter resets to 0.
                ' The last row of the table has no next row, so it gets overFlown+1 directly.
                For ddCtr = 0 To dtresult.Rows.Count - 1
                    empId = dtresult.Rows(ddCtr).Item("emp_id")
                    If ddCtr = dtresult.Rows.Count - 1 Then
                        dtresult.Rows(ddCtr).Item("row_order") = overFlown + 1
                    Else
                        If empId = dtresult.Rows(ddCtr + 1).Item("emp_id") Then
                            overFlown += 1
                            dtresult.Rows(ddCtr).Item("row_order") = overFlown
                        Else
                            dtresult.Rows(ddCtr).Item("row_order") = overFlown + 1
                            overFlown = 0
                        End If
                    End If
                Next
                ' Passes the numbered rows to BlukInsert_Table under the work-table name, on the
                ' open connection and command. The report query below takes sno from a.row_order
                ' in that table.
                BlukInsert_Table(dbConnection, dbCommand, dtresult, strCountedDays, "ACCESS", "")

                ' Each report query unions two parts. The per-day rows carry sno = row_order and
                ' alw_name = day of month ('dd'). The per-employee total row carries sno = 35 and
                ' alw_name 'Total'. row_num pads a numeric employee code with zeros to 49
                ' characters so codes sort by value as text: '7' sorts before '12' once both are
                ' padded. Non-numeric codes are only trimmed.
                Select Case Tag.ToUpper
                    Case "EARLY_ARR"
                        ' EARLY_ARR shows only negative shift_late_minute values, with the sign
                        ' flipped; zero or positive values show blank. Example: -15 shows as '15'.
                        ' The total adds the flipped negatives only, so -15 and -5 give '20'.
                        dbCommand.CommandText = "select m.*,iif(isnumeric(trim(m.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(m.employee_code)) as row_num from (select a.emp_id as employee_id,a.row_order as sno,cstr(Format(a.att_month,'dd')) as alw_name,iif((a.ot_minute>=0),'',cstr(-(iif(isnull(a.ot_minute),0,a.ot_minute)))) as day_status, c.Employee_Code, trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))) as [Employee Name],f.name as  [Branch], g.name as  [Department], h.name as  [Designation],c.machine_no as [Machine No],i.company_nm as [Company Name] from ((((" & strCountedDays & " a inner join employees c on a.emp_id=c.employee_id)  inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id  union select a.emp_id as employee_id,35 as sno,'Total' as alw_name,cstr(sum(-iif(isnull(a.ot_minute),0,a.ot_minute))) as day_status,c.Employee_Code, trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))) as  [Employee Name],f.name as  [Branch], g.name as  [Department], h.name  as [Designation],c.machine_no as [Machine No],i.company_nm as [Company Name] from ((((" & strCountedDays & " a inner join employees c on a.emp_id=c.employee_id)  inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id  where ot_minute<0 group by a.emp_id,Employee_Code,trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))),f.name, g.name,h.name,c.machine_no,i.company_nm )m order by iif(isnumeric(trim(m.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(m.employee_code))"
                    Case "LATE_ARR"
                        ' LATE_ARR shows only positive shift_late_minute values; zero or negative
                        ' values show blank. The total adds the rows where the value is above 0.
                        dbCommand.CommandText = "select m.*,iif(isnumeric(trim(m.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(m.employee_code)) as row_num from ( select a.emp_id as employee_id,a.row_order as sno,cstr(Format(a.att_month,'dd')) as alw_name,iif((a.ot_minute<=0),'',CSTR((iif(isnull(a.ot_minute),0,a.ot_minute))))  as day_status,c.Employee_Code, trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))) as [Employee Name],f.name as [Branch], g.name as  [Department], h.name as  [Designation],c.machine_no as [Machine No],i.company_nm as [Company Name]  from ((((" & strCountedDays & " a inner join employees c on a.emp_id=c.employee_id)  inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id  union select a.emp_id as employee_id,35 as sno,'Total' as alw_name,cstr(sum(iif(isnull(a.ot_minute),0,a.ot_minute))) as day_status,c.Employee_Code, trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))) as  [Employee Name],f.name as  [Branch], g.name as [Department], h.name as [Designation],c.machine_no as [Machine No],i.company_nm as [Company Name] from ((((" & strCountedDays & " a inner join employees c on a.emp_id=c.employee_id)  inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id  where a.ot_minute>0 group by a.emp_id,Employee_Code,trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))),f.name, g.name,h.name,c.machine_no,i.company_nm )m order by iif(isnumeric(trim(m.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(m.employee_code))"
                    Case "EARLY_DEP"
                        ' EARLY_DEP shows positive early_dep_minute values and blanks everything
                        ' else. The total adds only the positive rows.
                        dbCommand.CommandText = "select m.*,iif(isnumeric(trim(m.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(m.employee_code))as row_num from ( select a.emp_id as employee_id,a.row_order as sno,cstr(Format(a.att_month,'dd')) as alw_name,iif(a.ot_minute<=0,'',cstr((iif(isnull(a.ot_minute),0,a.ot_minute))))  as day_status, c.Employee_Code, trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))) as  [Employee Name],f.name  as [Branch], g.name as  [Department], h.name as  [Designation],c.machine_no as [Machine No],i.company_nm as [Company Name] from ((((" & strCountedDays & " a inner join employees c on a.emp_id=c.employee_id ) inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id  union select a.emp_id as employee_id,35 as sno,'Total' as alw_name,cstr(sum(iif(isnull(a.ot_minute),0,a.ot_minute))) as day_status,c.Employee_Code, trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))) as [Employee Name],f.name as  [Branch], g.name as [Department], h.name as  [Designation],c.machine_no as [Machine No],i.company_nm as [Company Name] from ((((" & strCountedDays & " a inner join employees c on a.emp_id=c.employee_id)  inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id  where ot_minute>0 group by a.emp_id,Employee_Code,trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))),f.name, g.name,h.name,c.machine_no,i.company_nm )m order by iif(isnumeric(trim(m.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(m.employee_code))"
                    Case "LATE_DEP"
                        ' LATE_DEP shows negative early_dep_minute values with the sign flipped,
                        ' and the total is the negated sum of the negative rows. Example: -10 and
                        ' -20 give '10', '20' and a Total of '30'.
                        dbCommand.CommandText = "select m.*,iif(isnumeric(trim(m.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(m.employee_code)) as row_num from ( select a.emp_id as employee_id,a.row_order as sno,cstr(Format(a.att_month,'dd')) as alw_name,iif(a.ot_minute>=0,'',cstr(-(iif(isnull(a.ot_minute),0,a.ot_minute))))  as day_status,c.Employee_Code, trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname)))as  [Employee Name],f.name  as [Branch], g.name as [Department], h.name  as [Designation],c.machine_no as [Machine No],i.company_nm as [Company Name] from ((((" & strCountedDays & " a inner join employees c on a.emp_id=c.employee_id)  inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id  union select a.emp_id as employee_id,35 as sno,'Total' as alw_name,cstr(-sum(iif(isnull(a.ot_minute),0,a.ot_minute))) as day_status,c.Employee_Code,trim( trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))) as  [Employee Name],f.name as [Branch], g.name as  [Department], h.name as  [Designation],trim(c.machine_no) as [Machine No],i.company_nm as [Company Name] from ((((" & strCountedDays & " a inner join employees c on a.emp_id=c.employee_id)  inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id  where ot_minute<0 group by a.emp_id,Employee_Code,trim( trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))),f.name, g.name,h.name,trim(c.machine_no),i.company_nm )m order by iif(isnumeric(trim(m.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(m.employee_code))"

                    Case "OVERTIME"
                        ' OVERTIME formats minutes as hours:minutes with integer division and Mod.
                        ' Example: 135 gives 135\60 = 2 and 135 Mod 60 = 15, shown as '2:15'. Days
                        ' with 0 or fewer minutes show blank, but the total sums every row's
                        ' ot_minute. Only employees whose ot_alwd is 'YES', in any letter case,
                        ' are joined in. This branch alone adds card_no.
                        dbCommand.CommandText = "select m.*,iif(isnumeric(trim(m.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(m.employee_code)) as row_num from  (select a.emp_id as employee_id,a.row_order as sno,cstr(format(a.att_month,'dd')) as alw_name,iif((ot_minute <= 0),'',(iif(isnull(a.ot_minute),0,a.ot_minute)\60 & ':'  & Format(iif(isnull(a.ot_minute),0,a.ot_minute) Mod 60,'00')))  as day_status,c.card_no ,c.Employee_Code, c.employee_fname + ' ' + iif(isnull(c.employee_lname),'',c.employee_lname)as  [Employee Name],f.name as [Branch], g.name  as [Department], h.name as  [Designation],c.machine_no as [Machine No],i.company_nm as [Company Name] from ((((" & strCountedDays & " a inner join employees c on (a.emp_id=c.employee_id and ucase(c.ot_alwd)='YES')) inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id union select a.emp_id as employee_id,35 as sno,'Total' as alw_name,(iif(isnull(sum(a.ot_minute)),0,sum(a.ot_minute))\60 & ':'  & Format(iif(isnull(sum(a.ot_minute)),0,sum(a.ot_minute)) Mod 60,'00')) as day_status,c.card_no ,c.Employee_Code, trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))) as  [Employee Name],f.name as  [Branch], g.name as  [Department], h.name as  [Designation],c.machine_no as [Machine No],i.company_nm as [Company Name] from ((((" & strCountedDays & " a  inner join employees c on (a.emp_id=c.employee_id and ucase(c.ot_alwd)='YES'))  inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id group by a.emp_id,Employee_Code,trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))),f.name, g.name,h.name,c.machine_no,i.company_nm,c.card_no)m order by iif(isnumeric(trim(m.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(m.employee_code))"
                    Case "ABSENT"
                        ' ABSENT maps work_id 1004 rows by day_status: Full Day = 1, Half Day =
                        ' 0.5, Qtr Day = 0.25. work_id 1005 counts only when day_status is Half
                        ' Day, as 0.5. Any other row shows blank and adds 0 to the total. Example:
                        ' one 1004 Full Day row and one 1005 Half Day row give a Total of '1.5'.
                        dbCommand.CommandText = "select m.*,iif(isnumeric(trim(m.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(m.employee_code)) as row_num from  (select a.emp_id as employee_id,a.row_order as sno,cstr(format(a.att_month,'dd')) as alw_name,Cstr(switch((a.work_id = 1004 and day_status='Full Day') , '1' , (a.work_id = 1004 and day_status='Half Day') ,'0.5' , (a.work_id = 1004 and day_status='Qtr Day') , '0.25' , (a.work_id = 1005 and day_status='Half Day') ,'0.5',  true, ''))  as day_status,c.Employee_Code, trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))) as [Employee Name],f.name as  [Branch], g.name as [Department], h.name as [Designation],c.machine_no as [Machine No],i.company_nm as [Company Name] from ((((" & strCountedDays & " a inner join employees c on a.emp_id=c.employee_id ) inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id  union select a.emp_id as employee_id,35 as sno,'Total' as alw_name,cstr(sum(Switch((a.work_id = 1004 and day_status='Full Day'), 1, (a.work_id = 1004 and day_status='Half Day'), 0.5,(a.work_id = 1004 and day_status='Qtr Day'), 0.25,  (a.work_id =1005 and day_status='Half Day'), 0.5 ,true, 0)))  as day_status,c.Employee_Code, trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))) as [Employee Name],f.name as [Branch], g.name as  [Department], h.name as  [Designation],c.machine_no as [Machine No],i.company_nm as [Company Name] from ((((" & strCountedDays & " a inner join employees c on a.emp_id=c.employee_id)  inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id group by a.emp_id,Employee_Code,trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))),f.name, g.name,h.name,c.machine_no,i.company_nm)m order by iif(isnumeric(trim(m.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(m.employee_code))"
                End Select
                ' The adapter is set up again because the command text has changed; its result is
                ' added to DsResult as Salary_Report.
                InitializeDataAdapter(dbCommand, "ACCESS")
                AccessDataAdapter.Fill(DsResult, "Salary_Report")
            Catch ex As Exception
                ' The error is only shown to the user, so the caller gets DsResult without a
                ' Salary_Report table, or with whatever was filled before the failure.
                If transaction IsNot Nothing Then transaction.Rollback()
                MsgBox(ex.Message)
            Finally
                ' After a rollback, OleDbTransaction.Connection is Nothing, so this does not roll
                ' back a second time after the Catch. No Commit is issued anywhere, so on success
                ' all work done through the transaction is rolled back here.
                If transaction IsNot Nothing AndAlso transaction.Connection IsNot Nothing Then transaction.Rollback()
                ' Drops the caller's Emp_TableNm on every path, using the module-level
                ' strConstring rather than the connectionString argument.
                Drop_Table(strConstring, Emp_TableNm)
            End Try

            ' The dataset is returned from inside the Using block, so the connection is disposed
            ' as the function exits.
            Return DsResult
        End Using

    End Function
    ''' <summary>
    ''' Returns one Salary_Report row per employee per attendance day. Each row has a multi-line
    ''' day_status cell plus that employee's present, absent and leave totals.
    ''' </summary>
    Public Function MySP_PerformanceReg_Summary(ByVal connectionString As String, ByVal Emp_TableNm As String, ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal strDbType As String = "ACCESS") As DataSet

        Dim DsResult As New DataSet
        Dim arrDates As Integer
        Dim arrDateCtr As Integer
        Dim ds As Integer
        Dim newDate As Date

        Dim strEmp_tbl As String = Emp_TableNm
        ' Two work tables are used: per-day rows with a day fraction, and per-employee totals
        ' built from those rows.
        Dim strCountedDays As String = Create_RandomTableName() + "_CountDays"
        Dim strCountedDays1 As String = Create_RandomTableName() + "_Emp_days"

        Using dbConnection As New OleDbConnection(connectionString)

            Dim dbCommand As New OleDbCommand()
            Dim transaction As OleDbTransaction

            Try

                dbConnection.Open()
                transaction = dbConnection.BeginTransaction()


                dbCommand.Connection = dbConnection
                dbCommand.Transaction = transaction
                ' Bound by position, like the timing function, so the order of placeholders in the
                ' SQL must match.
                dbCommand.Parameters.Add("@dt_Start", OleDbType.Date, 10).Value = dt_Start
                dbCommand.Parameters.Add("@dt_End", OleDbType.Date, 10).Value = dt_End

                ' cnt_day turns day_status into a day fraction: Full Day 1.0, Half Day 0.5, Qtr
                ' Day 0.25, and anything else 0. Every total below sums this column.
                dbCommand.CommandText = "select distinct Att_month,a.emp_id,tot_min,break_minute,ot_minute,work_id,day_status,Switch(day_status= 'Full Day',1.0,day_status= 'Half Day', 0.5,day_status= 'Qtr Day',0.25,true, 0) as cnt_day into " & strCountedDays & "  from finalday_attendance a inner join " & strEmp_tbl & " b on  (a.emp_id=b.emp_id and (att_month between Cdate(@dt_Start)and Cdate(@dt_End))) order by Att_month"
                dbCommand.ExecuteNonQuery()

                ' Builds one row per employee with tot_present, tot_absent and tot_Leave. Each
                ' subquery is wrapped in iif(isnull(...),0,...) so that an employee with no
                ' matching rows adds 0 instead of turning the sum into Null. Example: a work_id
                ' 1004 Full Day row (1.0) and a work_id 1005 Half Day row (0.5) give tot_present
                ' 0.5, from the 1005 row only. They give tot_absent 1.5, because the 1004 row
                ' matches on work_id and the half-day row matches on day_status.
                dbCommand.CommandText = "select distinct emp_id,iif(isnull((select distinct sum(cnt_day) as Present from " & strCountedDays & " as CountDays where (work_id=1005 or day_status='Half Day' or day_status='Qtr Day') and work_id in (1004,1005) and emp_id=a.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Present from " & strCountedDays & " as CountDays where (work_id=1005 or day_status='Half Day' or day_status='Qtr Day') and work_id in (1004,1005) and emp_id=a.emp_id group by emp_id)) + iif(isnull((select distinct sum(cnt_day) as Present from " & strCountedDays & "  as CountDays where tot_min>0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005) and emp_id=a.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Present from " & strCountedDays & " as CountDays where tot_min>0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005) and emp_id=a.emp_id group by emp_id)) as tot_present, iif(isnull((select distinct sum(cnt_day) as Absent from " & strCountedDays & " as CountDays where  (work_id=1004 or day_status='Half Day' or day_status='Qtr Day') and work_id in (1004,1005) and emp_id=a.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Absent from " & strCountedDays & " as CountDays where  (work_id=1004 or day_status='Half Day' or day_status='Qtr Day') and work_id in (1004,1005) and emp_id=a.emp_id group by emp_id)) + iif(isnull((select distinct sum(cnt_day) as Absent from " & strCountedDays & " as CountDays where tot_min=0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005) and emp_id=a.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Absent from " & strCountedDays & " as CountDays where tot_min=0 and cnt_day<1 and work_id not in (1001,1002,1003,1004,1005) and emp_id=a.emp_id group by emp_id)) as tot_absent, iif(isnull((select distinct sum(cnt_day) as Present from " & strCountedDays & " as CountDays where work_id not in(1001,1002,1003,1004,1005,1006,1007) and emp_id=a.emp_id group by emp_id)),0,(select distinct sum(cnt_day) as Present from " & strCountedDays & " as CountDays where work_id not in(1001,1002,1003,1004,1005,1006,1007) and emp_id=a.emp_id group by emp_id)) as tot_Leave into " & strCountedDays1 & " from " & strCountedDays & " as a group by a.emp_id"
                dbCommand.ExecuteNonQuery()

                ' day_status packs six values separated by chr(13), in the same order as the
                ' labels in Field_Name: in time, out time, late minutes, early departure, work
                ' hours and status. A null or midnight in_time formats as '00:00' and shows blank.
                ' Out time is blank when it equals in time. Negative late or early minutes show
                ' '0'. Work hours are tot_min as h:mm. Switch picks the first true condition, so
                ' 'MIS' (equal times with disp_name 'P') takes priority over the P/ and A/ forms.
                ' The totals come from a left join, so missing totals show 0.
                dbCommand.CommandText = " select distinct a.emp_id as employee_id,c.Employee_Code,cdate(a.att_month) as month_date,Left(Format(a.att_month,'ddd'),2) as alw_name,(iif ((Format(iif(isnull(a.in_time),'01/01/1900 00:00',a.in_time),'Short Time')='00:00') ,'', Format(iif(isnull(a.in_time),'01/01/1900',a.in_time),'Short Time'))+chr(13)+iif(a.in_time=a.out_time,'',(Cstr(Format(iif(isnull(a.out_time),'01/01/1900 00:00',a.out_time ),'Short Time'))))+chr(13)+iif(shift_late_minute< 0,'0',cstr(iif(isnull(shift_late_minute),0,shift_late_minute)))+chr(13)+iif (early_dep_minute<0,'0', cstr(iif(isnull(early_dep_minute),0,early_dep_minute)))+chr(13)+ (iif(isnull(a.tot_min),0,a.tot_min)\60 & ':'  & Format(iif(isnull(a.tot_min),0,a.tot_min) Mod 60,'00'))+chr(13)+Switch((a.in_time=a.out_time and b.disp_name='P') ,'MIS',(a.work_id in (1001,1002,1003) and tot_min>0) ,  'P/'+iif(isnull(b.disp_name),'',b.disp_name), (a.work_id in (1004,1005) and a.day_status<>'Full Day') ,'P/A' , (a.work_id  not in  (1001,1002,1003,1004,1005) and a.day_status<>'Full Day' and tot_min>0) , 'P/'+iif(isnull (b.disp_name),'',b.disp_name) , (a.work_id not in (1001,1002,1003,1004,1005) and  a.day_status<>'Full Day' and tot_min=0)  , 'A/'+iif(isnull(b.disp_name),'',b.disp_name) ,True, iif(isnull(b.disp_name),'',b.disp_name)))as day_status,Trim(trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',c.employee_lname))) as  [Employee Name],Trim(f.name) as Branch ,Trim(h.name) as Designation,Trim(g.name) as Department,c.machine_no as [Machine No],Trim(i.company_nm) as [Company Name],d.disp_name as shift,iif(isnull(e.tot_present),0,e.tot_present) as tot_present,iif(isnull(e.tot_absent),0,e.tot_absent) as tot_absent,iif(isnull(e.tot_leave),0,e.tot_leave) as tot_leave,('In Time'+chr(13)+'Out Time'+chr(13)+'Late Mins'+chr(13)+'Early Dep'+chr(13)+'Work Hrs'+chr(13)+'Status') as Field_Name,iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(c.employee_code))    as Row_num  from ((((((((finalday_attendance a  inner join " & Emp_TableNm & " as  emp on  a.emp_id=emp.emp_id)  inner join emp_common_master b on (a.work_id=b.id and (b.tag_type='LEAVETYPE' or b.tag_type='DAYSTATUS'))) inner join employees c on a.emp_id=c.employee_id)  inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on( c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id) inner join shift_master d on a.shift_id=d.id) Left Join " & strCountedDays1 & "  as e  on a.emp_id=e.emp_id where (a.att_month between Cdate(@dt_Start)and Cdate(@dt_End))  order by iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(c.employee_code))"
                InitializeDataAdapter(dbCommand, "ACCESS")
                ' Fills the result under the same Salary_Report table name that the timing
                ' function uses.
                AccessDataAdapter.Fill(DsResult, "Salary_Report")
            Catch ex As Exception
                ' Shows the error and carries on to Finally, which does the rollback. The caller
                ' then gets a DsResult without a Salary_Report table.
                MsgBox(ex.Message)
            Finally
                ' No Commit is issued, so both the success and failure paths end here with the
                ' transaction rolled back.
                If transaction IsNot Nothing Then transaction.Rollback()
                ' The caller's employee table is dropped on every path, using the module-level
                ' strConstring.
                Drop_Table(strConstring, Emp_TableNm)
            End Try

            ' Returned inside the Using block, so the connection closes when the function exits.
            Return DsResult
        End Using

    End Function


#End Region

End Module
