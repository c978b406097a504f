Imports System.Data.OleDb

Partial Module DalModuleFunction
    ''' <summary>
    ''' Builds a monthly salary matrix of paid amounts for the employees listed in the table named
    ''' by EmpTable_NM. It returns one row per positive earning or deduction, plus one synthesized
    ''' Net Pay row per employee, in a DataSet table called Salary_Report. EmpTable_NM must name an
    ''' existing table with an emp_id column. The inner join with that table is the only thing
    ''' restricting the report to those employees. strDbType is accepted, but the command is always
    ''' prepared for Access.
    ''' </summary>
    Public Function MySP_SalaryPaidMatrix(ByVal connectionString As String, ByVal Year As Int32, ByVal Month As Int32, ByVal EmpTable_NM As String, Optional ByVal strDbType As String = "ACCESS") As DataSet

        Dim ds As New DataSet
        Dim strEmptable As String
        strEmptable = EmpTable_NM
        ' The Using block closes the connection even when the query or the fill throws. The
        ' Finally block below opens its own access through DALWorkforce.strConstring rather than
        ' this connectionString.
        Using conn As New OleDbConnection(connectionString)
            Dim cmd As New OleDbCommand
            Try
                conn.Open()
                ' The first SELECT of the UNION lists individual allowances. Nature 'D' becomes
                ' Deduction with nature_id 2, and any other nature becomes Earning with nature_id
                ' 1. Net Pay takes nature_id 3 and alw_id 100, so grouping by nature_id puts
                ' earnings, then deductions, then net pay. Values are rounded to whole units, and
                ' null ids, names or values fall back to 0 or an empty string. The month filter
                ' formats month_date and converts it with clng, so Month 3 matches the text "03".
                cmd.Connection = conn
                ' The second SELECT computes Net Pay as the sum of rounded earnings minus the sum
                ' of rounded deductions for the same employee and month_date. A null sum becomes
                ' 0. For example, earnings of 1000.4 and 500.6 round to 1000 and 501, giving 1501;
                ' with deductions of 200, Net Pay is 1301. The outer alw_value>0 filter means only
                ' employees with at least one positive allowance get a Net Pay row. GROUP BY
                ' collapses that part to one row per employee and month.
                cmd.CommandText = "select month_date,a.employee_id,iif(alw_nature='D', 'Deduction', 'Earning') as alw_nature, " & _
                                    " iif (alw_nature='D',2,1)as nature_id ,iif(isnull(alw_id),0,alw_id) as  alw_id," & _
                                    "iif(isnull(alw_name),'',alw_name) as alw_name,round(iif(isnull(alw_value),0,alw_value),0) as paid, e.Employee_Code, " & _
                                    "trim(e.employee_fname) & ' ' & iif(isnull(trim(e.employee_lname)),'',trim(e.employee_lname))  as [Employee Name]," & _
                                    "f.name as  [Branch], g.name as [Department], h.name  as [Designation],trim(e.machine_no) as [Machine No]," & _
                                    "i.company_nm as [Company Name],iif(isnumeric(trim(e.Employee_Code))=True, right(String(49,'0') + e.Employee_Code,49)," & _
                                    "trim(e.Employee_Code)) as row_num " & _
                                    "from (((((emp_allowance_master a  inner join " & strEmptable & " as emp on  a.employee_id=emp.emp_id)  inner join employees e  on a.employee_id=e.employee_id) " & _
                                    " inner join branch_master f on e.branch_id=f.id)" & _
                                    " inner join emp_common_master g on (e.department_id=g.id and g.tag_type='department'))" & _
                                    " inner join emp_common_master h on (e.designation_id=h.id and h.tag_type='designation'))" & _
                                    " inner join company_detail i on e.comp_id=i.id  where alw_value>0 " & _
                                    " and  clng( format(month_date,'yyyy'))=" & Year.ToString & _
                                    " and clng(format(month_date,'MM'))=" & Month.ToString & _
                                    "    union    select month_date,a.employee_id,'' as alw_nature,3 as nature_id,100 as alw_id," & _
                                    "'Net Pay' as alw_name,iif(isnull((select sum(round(iif(isnull(alw_value),0,alw_value),0))  from emp_allowance_master " & _
                                    "where alw_nature='E' and month_date=a.month_date and employee_id=a.employee_id)),0,(select sum(round(iif(isnull(alw_value),0,alw_value),0))  from emp_allowance_master" & _
                                    " where alw_nature='E' and month_date=a.month_date and employee_id=a.employee_id)) - iif(isnull((select sum(round(iif(isnull(alw_value),0,alw_value),0)) " & _
                                    "from emp_allowance_master where alw_nature='D' and month_date=a.month_date and employee_id=a.employee_id)),0,(select sum(round(iif(isnull(alw_value),0,alw_value),0))" & _
                                    " from emp_allowance_master where alw_nature='D' and month_date=a.month_date and employee_id=a.employee_id)) as paid,e.Employee_Code," & _
                                    " trim(e.employee_fname) & ' ' & iif(isnull(trim(e.employee_lname)),'',trim(e.employee_lname)) as  [Employee Name]," & _
                                    "f.name as  [Branch], g.name as [Department], h.name as [Designation],trim(e.machine_no) as [Machine No],i.company_nm as [Company Name]," & _
                                    "iif(isnumeric(trim(e.Employee_Code))=True, right(String(49,'0') + e.Employee_Code,49),trim(e.Employee_Code)) as row_num " & _
                                    " from (((((emp_allowance_master a inner join " & strEmptable & " as emp on  a.employee_id=emp.emp_id)  inner join employees e  on a.employee_id=e.employee_id)" & _
                                    " inner join branch_master f on e.branch_id=f.id) inner join emp_common_master g on (e.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (e.designation_id=h.id and h.tag_type='designation'))" & _
                                    " inner join company_detail i on e.comp_id=i.id where alw_value>0 " & _
                                    " and  clng(Format(month_date,'yyyy'))=" & Year.ToString & _
                                    " and  clng(Format(month_date,'MM'))=" & Month.ToString & _
                                    " group by month_date,a.employee_id,e.Employee_Code, trim(e.employee_fname), trim(e.employee_lname),f.name, g.name, h.name,trim(e.machine_no),i.company_nm " & _
                                    " order by row_num"
                ' The command is handed to the module-level AccessDataAdapter setup with the
                ' Access type fixed, whatever strDbType says.
                InitializeDataAdapter(cmd, "ACCESS")
                ' Fill runs the query, and the final order by row_num sorts the employees. Numeric
                ' employee codes are left-padded with zeros to 49 characters, so text order
                ' matches numeric order: "7" padded sorts before "12" padded, whereas unpadded "7"
                ' would sort after "12". Non-numeric codes are only trimmed, and they sort against
                ' the padded strings as plain text.
                AccessDataAdapter.Fill(ds, "Salary_Report")
            Catch ex As Exception
                ' The message box shows the error to the user. The bare Throw then rethrows the
                ' same exception with its stack, so callers still receive the failure.
                MsgBox(ex.Message())
                Throw
            Finally
                ' The temporary employee table is dropped whether the fill succeeded or failed.
                ' Callers therefore cannot reuse EmpTable_NM after this call.
                Call Drop_Table(DALWorkforce.strConstring, EmpTable_NM)
            End Try
        End Using
        Return ds
    End Function
    ''' <summary>
    ''' Builds the same matrix layout as MySP_SalaryPaidMatrix, but from alw_amount (the configured
    ''' amounts) instead of alw_value, and only for earnings. The result also lands in a table named
    ''' Salary_Report. The table named by EmpTable_NM filters the employees, and it is dropped in
    ''' Finally.
    ''' </summary>
    Public Function MySP_SalaryRateMatrix(ByVal connectionString As String, ByVal Year As Int32, ByVal Month As Int32, ByVal EmpTable_NM As String, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim ds As New DataSet
        Dim strEmptable As String

        strEmptable = EmpTable_NM
        Using conn As New OleDbConnection(connectionString)
            Dim cmd As New OleDbCommand
            Try
                conn.Open()
                ' The first SELECT of the query keeps only rows with alw_nature 'E' and a positive
                ' alw_amount, so every allowance row it yields is an Earning with nature_id 1.
                ' Amounts are not rounded here, unlike the paid matrix. The month is matched with
                ' year() and month() on month_date instead of formatted text.
                cmd.Connection = conn
                ' The Net Pay part sums only earnings and subtracts no deductions. Its WHERE lacks
                ' the alw_nature='E' test, so any positive alw_amount row qualifies the employee.
                ' Without a GROUP BY it emits one Net Pay row per qualifying allowance row. Those
                ' rows carry identical values for the same employee and month, so the UNION, which
                ' removes duplicates, leaves one.
                cmd.CommandText = "select month_date,a.employee_id,iif(alw_nature='D','Deduction','Earning')as alw_nature ,iif(alw_nature='D',2,1)as nature_id ," & _
                                    "iif(isnull(alw_id),0,alw_id) as  alw_id,iif(isnull(alw_name),'',alw_name) as alw_name,iif(isnull(alw_amount),0,alw_amount) as paid,e.Employee_Code, " & _
                                    "trim(e.employee_fname) & ' ' & iif(isnull(trim(e.employee_lname)),'',trim(e.employee_lname)) as [Employee Name]," & _
                                    "f.name as [Branch], g.name as [Department], h.name  as [Designation],trim(e.machine_no) as [Machine No]," & _
                                    "i.company_nm as [Company Name],iif(isnumeric(trim(e.Employee_Code))=True, right(String(49,'0') + e.Employee_Code,49)," & _
                                    "trim(e.Employee_Code)) as row_num  from (((((emp_allowance_master a inner join " & strEmptable & " as emp on  a.employee_id=emp.emp_id) " & _
                                    " inner join employees e  on a.employee_id = e.employee_id)" & _
                                    " inner join branch_master f on e.branch_id=f.id) inner join emp_common_master g on (e.department_id=g.id and g.tag_type='department')) " & _
                                    " inner join emp_common_master h on (e.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on (e.comp_id=i.id )" & _
                                    " where alw_amount>0 " & _
                                    " and  year(month_date)=" & Year.ToString & _
                                    " and month(month_date)=" & Month.ToString & _
                                    " and a.alw_nature ='E'                 union         " & _
                                    "   select month_date,a.employee_id,'' as alw_nature,3 as nature_id,100 as alw_id," & _
                                    "'Net Pay' as alw_name,iif(isnull((select sum(iif(isnull(alw_amount),0,alw_amount)) from emp_allowance_master " & _
                                    "where alw_nature='E' and month_date=a.month_date and employee_id=a.employee_id)),0,(select sum(iif(isnull(alw_amount),0,alw_amount)) " & _
                                    "from emp_allowance_master where alw_nature='E' and month_date=a.month_date and employee_id=a.employee_id)) as paid," & _
                                    " e.Employee_Code," & _
                                    " trim(e.employee_fname) & ' ' & iif(isnull(trim(e.employee_lname)),'',trim(e.employee_lname)) as  [Employee Name]," & _
                                    "f.name as [Branch], g.name as [Department], h.name as  [Designation]," & _
                                    "trim(e.machine_no) as [Machine No],i.company_nm as [Company Name]," & _
                                    "iif(isnumeric(trim(e.Employee_Code))=True, right(String(49,'0') + e.Employee_Code,49)," & _
                                    "trim(e.Employee_Code)) as row_num  from (((((emp_allowance_master a inner join " & strEmptable & " as emp on  a.employee_id=emp.emp_id) " & _
                                    " inner join employees e  on a.employee_id=e.employee_id) " & _
                                    " inner join branch_master f on e.branch_id=f.id) inner join emp_common_master g on (e.department_id=g.id and g.tag_type='department')) " & _
                                    "inner join emp_common_master h on (e.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on e.comp_id=i.id " & _
                                    " where alw_amount>0 " & _
                                    " and  year(month_date)=" & Year.ToString & _
                                    " and month(month_date)=" & Month.ToString & _
                                    "  order by row_num"
                InitializeDataAdapter(cmd, "ACCESS")
                ' Results are ordered by row_num: numeric employee codes are zero-padded to 49
                ' characters so that they sort numerically.
                AccessDataAdapter.Fill(ds, "Salary_Report")
            Catch ex As Exception
                MsgBox(ex.Message())
                Throw
            Finally
                ' As in the paid matrix, the employee table is dropped through
                ' DALWorkforce.strConstring even when the fill fails.
                Call Drop_Table(DALWorkforce.strConstring, EmpTable_NM)
            End Try
        End Using

        Return ds
    End Function
    ''' <summary>
    ''' Produces a daily attendance report in two steps on one connection. First, a SELECT ... INTO
    ''' copies enriched attendance rows for the selected employees and date range into a randomly
    ''' named work table. Then that table is queried with optional device, punch-source and
    ''' work-status filters and a chosen ordering. The result goes into a table named
    ''' Daily_Attendance.
    ''' </summary>
    Public Function MySP_DailyAttendance(ByVal connectionString As String, ByVal strTableName As String, ByVal dtpFrom As Date, ByVal dtTo As Date, ByVal strDevice_Code As String, ByVal strPunchTag As String, ByVal strWorkStatus As String, Optional ByVal strOrderBy As String = "", Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim ds As New DataSet
        Dim Emp_Table As String
        Dim trn As OleDbTransaction = Nothing
        Dim strTempTable As String

        Emp_Table = strTableName
        ' dtTo is pushed to the last second of its day so that the BETWEEN on in_time includes the
        ' whole final day. A dtTo at midnight becomes 23:59:59 of the same day.
        dtTo = dtTo.AddHours(23).AddMinutes(59).AddSeconds(59)
        ' A random prefix plus "_DailyAtt" gives each call its own work table, so concurrent
        ' reports do not collide.
        strTempTable = Create_RandomTableName() & "_DailyAtt"
        Using conn As New OleDbConnection(connectionString)

            Dim cmd As New OleDbCommand
            Try
                conn.Open()
                ' Both statements run inside this transaction. It is rolled back in Finally and
                ' never committed.
                trn = conn.BeginTransaction
                cmd.Connection = conn
                ' OleDb refuses to execute a command on a connection that has a pending local
                ' transaction unless the command's Transaction is set. Without this line,
                ' ExecuteNonQuery would throw.
                cmd.Transaction = trn
                ' @dtFrom and @dtTill feed the WHERE clause. Employees are kept if their left_date
                ' equals 01/01/1900, which the query treats as not left, or falls on or after
                ' dtFrom. Attendance is kept only if in_time lies between the two bounds.
                cmd.Parameters.Add("@dtFrom", OleDbType.Date, 16).Value = dtpFrom
                cmd.Parameters.Add("@dtTill", OleDbType.Date, 16).Value = dtTo
                '************************ if all work status select
                cmd.CommandText = "select  Trim(i.company_nm) as [Company Name]," & _
                                  "Trim(e.employee_code) as  [Employee Code], Trim(e.employee_fname) + ' ' + Trim(iif(isnull (e.employee_lname),'',e.employee_lname)) as  [Employee Name]," & _
                                  "Trim(f.name) as  [Branch], Trim(g.name) as [Department], Trim(h.name) as  [Designation],e.machine_no as  [Machine No], a.att_month,a.emp_id,a.card_number, " & _
                                  "cdate(iif(isnull(a.in_time), '01/01/1900',a.in_time)) as in_time,cdate(iif(isnull(a.out_time), '01/01/1900',a.out_time)) as out_time,iif(iif (isnull(a.punch_tag),0,a.punch_tag)= 'Device' ,1,0) as punch_tag,iif(isnull(a.punch_tag),'',a.punch_tag) as punch_from,Switch( iif(isnull(a.aprved_tag),'',a.aprved_tag)='A' ,'Added'," & _
                                  " iif(isnull(a.aprved_tag),'',a.aprved_tag)= 'U' ,'Updated', iif(isnull(a.aprved_tag),'',a.aprved_tag)= 'D', 'Device' ,True, '')  as aprved_tag,a.dev_id," & _
                                  " a.shiftgroup_id,a.shift_id,(iif(isnull(a.tot_min),0,a.tot_min)\60 & ':'  & Format(iif(isnull(a.tot_min),0,a.tot_min) Mod 60,'00')) as tot_min,a.tot_min as total_minute,(iif(isnull(a.ot_minute),0,a.ot_minute)\60 & ':'  & Format(iif(isnull(a.ot_minute),0,a.ot_minute) Mod 60,'00')) as ot_minute,(iif(isnull(b.shift_minute),0,b.shift_minute)\60 & ':'  & Format(iif(isnull(b.shift_minute),0,b.shift_minute) Mod 60,'00')) as tot_hrs,a.shift_late_minute,a.early_dep_minute,a.work_id," & _
                                  " a.day_status,iif(isnull(Trim(b.disp_name)),'',Trim(b.disp_name)) as shift,b.shift_start,b.shift_end,iif(isnull(Trim" & _
                                  " (c.disp_name)),'',Trim(c.disp_name)) as work_status1," & _
                                  " Switch((work_id in (1001,1002,1003) and tot_min>0) , 'P/'+iif(isnull(c.disp_name),'',c.disp_name), (work_id in (1004,1005) and day_status<>'Full Day') ,'P/A' ," & _
                                  " (work_id not in  (1001,1002,1003,1004,1005) and day_status<>'Full Day' and tot_min>0) , 'P/'+iif(isnull(c.disp_name),'',c.disp_name) , " & _
                                  "(work_id not in (1001,1002,1003,1004,1005) and  day_status<>'Full Day' and tot_min=0) , 'A/'+iif(isnull(c.disp_name),'',c.disp_name) ,True, iif(isnull(c.disp_name),'',c.disp_name)) as work_status,iif(isnull(d.name),'',d.name) as  Shift_Group,Format(a.att_month,'dd/MM/yyyy') as Att_Date,Trim(a.remarks) as remarks into " & strTempTable & _
                                  " from ((((((((finalday_attendance a inner join " & strTableName & "  as emp on a.emp_id=emp.emp_id) inner join shift_master b on a.shift_id=b.id) inner join emp_common_master c on a.work_id=c.id ) inner join emp_common_master d on a.shiftgroup_id=d.id) inner join employees e on a.emp_id=e.employee_id) inner join branch_master f on e.branch_id=f.id )inner join " & _
                                  " emp_common_master g on (e.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (e.designation_id=h.id and h.tag_type='designation')) inner " & _
                                  " join company_detail i on e.comp_id=i.id  where (cdate(e.left_date)=cdate('01/01/1900') or cdate(e.left_date) >= cdate(@dtFrom) ) and (cdate(in_time) between cdate(@dtFrom) and cdate(@dtTill)) order by att_month"

                ' This creates and fills the work table. Its work_status Switch gives "P/name" for
                ' ids 1001–1003 with minutes worked, and "P/A" for 1004 or 1005 when not Full Day.
                ' Other ids that are not Full Day get "P/name" with minutes or "A/name" without.
                ' Everything else gets the plain name.
                cmd.ExecuteNonQuery()
                ' DETAIL, SUMMARY and HALFDAY order by date, then by padded employee code. Any
                ' other value, including the default empty string, orders by employee code first.
                ' The parameter is overwritten with the finished ORDER BY clause.
                If strOrderBy = "DETAIL" Or strOrderBy = "SUMMARY" Or strOrderBy = "HALFDAY" Then
                    strOrderBy = "order by att_month, iif(isnumeric(trim([employee code]))=True, right(String(49,'0') + [Employee Code],49),trim([employee code]))"
                Else
                    strOrderBy = "order by iif(isnumeric(trim([employee code]))=True, right(String(49,'0') + [Employee Code],49),trim([employee code])),att_month"
                End If
                ' A blank device code or punch tag means no filter on that field, which gives four
                ' query shapes. strWorkStatus is appended as raw SQL after the other conditions,
                ' so it must be empty or begin with "and". Every shape excludes rows whose emp_id
                ' is 0.
                If strDevice_Code.Trim.Length > 0 And strPunchTag.Trim.Length > 0 Then
                    ' Single quotes in the device code are doubled so that it stays inside its
                    ' string literal. Val turns the punch tag into a number, so "1" selects device
                    ' punches, and text that does not start with a digit becomes 0.
                    cmd.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') + [Employee Code],49),trim([employee code])) as Row_num from " & strTempTable & " where  emp_id<>0 and dev_id = '" & strDevice_Code.Replace("'", "''") & "' and punch_tag=" & Val(strPunchTag) & " " & strWorkStatus & " " & strOrderBy & " "
                ElseIf strDevice_Code.Trim.Length = 0 And strPunchTag.Trim.Length > 0 Then
                    cmd.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') + [Employee Code],49),trim([employee code])) as Row_num from " & strTempTable & " where  emp_id<>0 and punch_tag=" & Val(strPunchTag) & " " & strWorkStatus & "  " & strOrderBy & " "
                ElseIf strDevice_Code.Trim.Length > 0 And strPunchTag.Trim.Length = 0 Then
                    cmd.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') + [Employee Code],49),trim([employee code])) as Row_num from " & strTempTable & " where  emp_id<>0 and dev_id = '" & strDevice_Code.Replace("'", "''") & "' " & strWorkStatus & "  " & strOrderBy & " "
                Else
                    cmd.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') + [Employee Code],49),trim([employee code])) as Row_num from " & strTempTable & " where  emp_id<>0 " & strWorkStatus & "   " & strOrderBy & " "
                End If

                InitializeDataAdapter(cmd, "ACCESS")
                ' The final query adds the padded code as Row_num and fills the Daily_Attendance
                ' table.
                AccessDataAdapter.Fill(ds, "Daily_Attendance")
            Catch ex As Exception
                MsgBox(ex.Message())
                Throw
            Finally
                ' The transaction is rolled back rather than committed on every path, after the
                ' DataSet has been filled.
                If trn IsNot Nothing Then trn.Rollback()
                ' The table named by strTableName, which supplied the employee filter, is dropped
                ' whatever the outcome, so it is consumed by this call.
                Call Drop_Table(DALWorkforce.strConstring, strTableName)
            End Try
        End Using
        Return ds
    End Function
    ''' <summary>
    ''' Same two-step report as MySP_DailyAttendance, with added I_Half and II_Half display names
    ''' for the two halves of the day. This variant has no total_minute, work_status1 or remarks
    ''' columns. The second step always orders by date, then by zero-padded employee code.
    ''' </summary>
    Public Function MySP_DailyAttendance_Session(ByVal connectionString As String, ByVal strTableName As String, ByVal dtpFrom As Date, ByVal dtTo As Date, ByVal strDevice_Code As String, ByVal strPunchTag As String, ByVal strWorkStatus As String, Optional ByVal strOrderBy As String = "", Optional ByVal strDbType As String = "ACCESS") As DataSet

        Dim ds As New DataSet
        Dim Emp_Table As String
        Dim trn As OleDbTransaction = Nothing
        Dim strTempTable As String

        Emp_Table = strTableName
        ' Extends dtTo to 23:59:59 so the last day is fully included in the in_time range.
        dtTo = dtTo.AddHours(23).AddMinutes(59).AddSeconds(59)
        strTempTable = Create_RandomTableName() & "_DailyAtt"
        Using conn As New OleDbConnection(connectionString)

            Dim cmd As New OleDbCommand
            Try
                conn.Open()
                trn = conn.BeginTransaction
                cmd.Connection = conn
                ' The command must carry the pending transaction, or OleDb will not execute it on
                ' this connection.
                cmd.Transaction = trn
                cmd.Parameters.Add("@dtFrom", OleDbType.Date, 16).Value = dtpFrom
                cmd.Parameters.Add("@dtTill", OleDbType.Date, 16).Value = dtTo
                '************************ if all work status select
                cmd.CommandText = "select  Trim(i.company_nm) as [Company Name]," & _
                                      "Trim(e.employee_code) as  [Employee Code], Trim(e.employee_fname) + ' ' + Trim(iif(isnull(e.employee_lname),'',e.employee_lname)) as  [Employee Name]," & _
                                    "Trim(f.name) as  [Branch], Trim(g.name) as [Department], Trim(h.name) as  [Designation],e.machine_no as [Machine No], a.att_month,a.emp_id,a.card_number, " & _
                                    "cdate(iif(isnull(a.in_time), '01/01/1900',a.in_time)) as in_time,cdate(iif(isnull(a.out_time), '01/01/1900',a.out_time)) as out_time,iif(iif(isnull(a.punch_tag),0,a.punch_tag)= 'Device' ,1,0) as punch_tag,iif(isnull(a.punch_tag),'',a.punch_tag) as punch_from,Switch( iif(isnull(a.aprved_tag),'',a.aprved_tag)='A' ,'Added'," & _
                                    " iif(isnull(a.aprved_tag),'',a.aprved_tag)= 'U' ,'Updated', iif(isnull(a.aprved_tag),'',a.aprved_tag)= 'D', 'Device' ,True, '') as aprved_tag,a.dev_id," & _
                                    " a.shiftgroup_id,a.shift_id,(iif(isnull(a.tot_min),0,a.tot_min)\60 & ':'  & Format(iif(isnull(a.tot_min),0,a.tot_min) Mod 60,'00')) as tot_min,(iif(isnull(b.shift_minute),0,b.shift_minute)\60 & ':'  & Format(iif(isnull(b.shift_minute),0,b.shift_minute) Mod 60,'00')) as tot_hrs,a.shift_late_minute,a.early_dep_minute,a.work_id," & _
                                    " a.day_status,iif(isnull(Trim(b.disp_name)),'',Trim(b.disp_name)) as shift,b.shift_start,b.shift_end," & _
                                    " Switch((work_id in (1001,1002,1003) and tot_min>0) , 'P/'+iif(isnull(c.disp_name),'',c.disp_name), (work_id in (1004,1005) and day_status<>'Full Day') ,'P/A' ," & _
                                    " (work_id not in (1001,1002,1003,1004,1005) and day_status<>'Full Day' and tot_min>0) , 'P/'+iif(isnull(c.disp_name),'',c.disp_name) , " & _
                                    "(work_id not in (1001,1002,1003,1004,1005) and day_status<>'Full Day' and tot_min=0) , 'A/'+iif(isnull(c.disp_name),'',c.disp_name) ,True, iif(isnull(c.disp_name),'',c.disp_name)) as " & _
                                    "work_status,iif(isnull(d.name),'',d.name) as Shift_Group,Format(a.att_month,'dd/MM/yyyy') as Att_Date,iif(isnull(j.disp_name),'',j.disp_name) as I_Half," & _
                                    "iif(isnull(k.disp_name),'',k.disp_name)  as II_Half  into " & strTempTable & _
                                    " from ((((((((((finalday_attendance a inner join " & strTableName & " emp on a.emp_id=emp.emp_id) inner join shift_master b on a.shift_id=b.id) inner join emp_common_master c on a.work_id=c.id ) inner join emp_common_master d on a.shiftgroup_id=d.id) inner join employees e on a.emp_id=e.employee_id) inner join branch_master f on e.branch_id=f.id )inner join " & _
                                    "emp_common_master g on (e.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (e.designation_id=h.id and h.tag_type='designation')) inner " & _
                                    "join company_detail i on e.comp_id=i.id) inner join emp_common_master j on a.I_Half=j.id) inner join emp_common_master k on a.II_Half=k.id " & _
                                    " where (cdate(e.left_date)=cdate('01/01/1900') or cdate(e.left_date) >= cdate(@dtFrom) ) and (cdate(in_time) between cdate(@dtFrom) and cdate(@dtTill)) order by att_month"

                ''*************** end : if sleect all work status----
                cmd.ExecuteNonQuery()
                ' The same four device and punch-tag combinations as the non-session version:
                ' blank values skip their filter, and quotes in the device code are doubled. No
                ' work-status fragment is appended here.
                If strDevice_Code.Trim.Length > 0 And strPunchTag.Trim.Length > 0 Then
                    cmd.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') + [Employee Code],49),trim([employee code])) as Row_num from " & strTempTable & " where " & _
                                      " emp_id<>0 and dev_id = '" & strDevice_Code.Replace("'", "''") & "' and punch_tag=" & Val(strPunchTag) & _
                                       "  order by att_month, iif(isnumeric(trim([employee code]))=True, right(String(49,'0') + [Employee Code],49),trim([employee code])) "
                ElseIf strDevice_Code.Trim.Length = 0 And strPunchTag.Trim.Length > 0 Then
                    cmd.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') + [Employee Code],49),trim([employee code])) as Row_num from " & strTempTable & " where  emp_id<>0 and punch_tag=" & Val(strPunchTag) & "  order by att_month, iif(isnumeric(trim([employee code]))=True, right(String(49,'0') + [Employee Code],49),trim([employee code])) "
                ElseIf strDevice_Code.Trim.Length > 0 And strPunchTag.Trim.Length = 0 Then
                    cmd.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') + [Employee Code],49),trim([employee code])) as Row_num from " & strTempTable & " where  emp_id<>0 and dev_id = '" & strDevice_Code.Replace("'", "''") & "'  order by att_month, iif(isnumeric(trim([employee code]))=True, right(String(49,'0') + [Employee Code],49),trim([employee code])) "
                Else
                    cmd.CommandText = "select *,iif(isnumeric(trim([employee code]))=True, right(String(49,'0') + [Employee Code],49),trim([employee code])) as Row_num from " & strTempTable & " where  emp_id<>0  order by att_month, iif(isnumeric(trim([employee code]))=True, right(String(49,'0') + [Employee Code],49),trim([employee code])) "
                End If
                InitializeDataAdapter(cmd, "ACCESS")
                ' The result fills a table named Daily_Attendance, the same name the non-session
                ' version uses.
                AccessDataAdapter.Fill(ds, "Daily_Attendance")
            Catch ex As Exception
                MsgBox(ex.Message())
                Throw
            Finally
                ' As in the other attendance report, the transaction is rolled back and not
                ' committed once the fill has run or failed.
                If trn IsNot Nothing Then trn.Rollback()
                ' The caller's employee table is dropped through DALWorkforce.strConstring in
                ' every case.
                Call Drop_Table(DALWorkforce.strConstring, strTableName)
            End Try
        End Using
        Return ds
    End Function
End Module
