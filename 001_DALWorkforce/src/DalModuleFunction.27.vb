' Builds Access report datasets for employee leave summaries, day-by-day shift schedules and a
' per-field employee information listing, each limited to employees whose ids appear in the emp_id
' column of a caller-supplied table. Each function opens its own OleDb connection, names its work
' tables with Create_RandomTableName, and stores intermediate results with SELECT ... INTO before
' a final select runs through the module-level AccessDataAdapter prepared by
' InitializeDataAdapter. The leave and shift functions fill a numbered table through
' Month_Calender and join against it to expand date ranges into one row per day. Errors are shown
' with MsgBox rather than rethrown, so callers get whatever the DataSet held at that point, and
' every function passes Emp_TableNm to Drop_Table in its Finally block.
Imports System.Data.OleDb

Partial Module DalModuleFunction
    ''' <summary>
    ''' Returns table "Emp_Leave" with one row per employee, leave reason and calendar month,
    ''' holding the summed day fractions of leave_id 1006 entries that fall between dt_Start and
    ''' dt_End.
    ''' </summary>
    Function sp_OD_Leave_Summary(ByVal connectionString As String, _
   ByVal Emp_TableNm As String, _
   ByVal dt_Start As DateTime, _
   ByVal dt_End As DateTime, Optional ByVal strDbType As String = "ACCESS") As DataSet

        Dim ep, el, em1, em2, et, ea As String

        Dim ds As New DataSet
        Dim tran As OleDbTransaction
        ep = Emp_TableNm
        ' Every work table gets a fresh random prefix, so concurrent calls on the same database do
        ' not collide on names.
        ea = Create_RandomTableName() & "_view"
        et = Create_RandomTableName() & "_TempTBNum"
        el = Create_RandomTableName() & "_DateTable"

        em1 = Create_RandomTableName() & "_LValue"
        em2 = Create_RandomTableName() & "_MResult"

        Using adoconn As OleDbConnection = New OleDbConnection(connectionString)
            Dim adoCmd As New OleDbCommand
            Try
                adoconn.Open()
                ' Every later command runs under this transaction, and no Commit follows, so the
                ' Finally block rolls it back.
                tran = adoconn.BeginTransaction()
                adoCmd.Connection = adoconn
                adoCmd.Transaction = tran
                ' These two parameters stay on adoCmd for every CommandText set below, so each
                ' query that refers to @dt_Start or @dt_End is bound to them.
                adoCmd.Parameters.Add("@dt_Start", OleDbType.Date, 10).Value = dt_Start
                adoCmd.Parameters.Add("@dt_End", OleDbType.Date, 10).Value = dt_End
                adoCmd.CommandText = "create table  " & et & "(num number)"
                adoCmd.ExecuteNonQuery()
                ' Month_Calender fills the num column, which the next query treats as day offsets
                ' from leave_from; offsets must start at 0 for the first leave day to appear.
                Month_Calender(adoconn, adoCmd, CType(dt_Start, Date), CType(dt_End, Date), et, "num", "N")
                ' Expands each leave entry into one row per day by joining offsets 0 through
                ' datediff(leave_from, leave_till), so a 3rd to 5th leave yields offsets 0, 1, 2.
                ' The taken value is 1 for full day, 0.5 for half day, 0.75 for 3/4 day and 0.25
                ' for anything else. The where clause keeps leaves that start in the window, end
                ' in it, or span it entirely.
                adoCmd.CommandText = "SELECT a.employee_id,a.leave_id,a.leave_status, dateadd('d',b.num,a.leave_from) as strdate,switch(leave_status ='full day',1,leave_status='half day',0.5,leave_status='3/4 day',0.75,true,0.25) as taken ,a.leave_from as FromDate, a.leave_till as ToDate,a.reason into " & el & " FROM ((emp_leave_entry AS a  inner join " + et + " b on (b.num between 0 and datediff('d',a.leave_from,a.leave_till)))) inner join " & Emp_TableNm & " k on a.employee_id=k.emp_id  where a.leave_id=1006 and ( (a.leave_from between cdate(@dt_Start) and cdate(@dt_End)) or (a.leave_till between cdate(@dt_Start) and cdate(@dt_End) ) or (a.leave_from < cdate(@dt_Start) and a.leave_till > cdate(@dt_End)) )"
                adoCmd.ExecuteNonQuery()
                ' Gives every expanded day row its own number before the next grouping step.
                adoCmd.CommandText = "alter table " & el & " add column sno autoincrement"
                adoCmd.ExecuteNonQuery()

                ' Clips day rows to the requested window and tags each with its month and year.
                ' Because sno is unique per row, each group holds one day, so MM equals that day's
                ' taken value; summing per month happens in the final query.
                adoCmd.CommandText = "select sno, employee_id,leave_id,reason,sum(taken) as MM,format(strdate,'mm') as cMonth,format(strdate,'mmmm') as cMonthName,format(strdate,'yyyy') as cYear into " & em1 & " from  " & el & " where strdate between cdate(@dt_Start) and cdate(@dt_End) group by sno,employee_id,leave_id,reason,format(strdate,'mm'),format(strdate,'mmmm'),format(strdate,'yyyy')"
                adoCmd.ExecuteNonQuery()
                ' Collects display details for every employee; the filter to the caller's table is
                ' applied later by joining ep. Row_num left-pads numeric codes with zeros to 49
                ' characters so a text sort matches numeric order: '9' and '12' become ...009 and
                ' ...012, putting 9 first. Non-numeric codes stay trimmed and sort as text.
                adoCmd.CommandText = "select  distinct  trim(a.employee_code) as  [Employee Code]," & _
                                                       "clng(a.card_no) as  [Card No]," & _
                                                       " (trim(a.employee_fname) " & _
                                                       " & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name]," & _
                   " iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname))" & _
                                                        " as  [Father Name]," & _
                                                        " trim(b.name) as  [Branch]," & _
                                                        "trim(c.name) as  [Department], " & _
                                                        "trim(d.name) as  [Designation], " & _
                                                        "trim(f.name)  as [Category], " & _
                                                        "Format(a.birth_date,'Short Date')  as [Birth Date], " & _
                                                        "Format(a.join_date,'Short Date') as  [Joining Date], " & _
                                                        "trim(a.gender) as [EMP Gender], " & _
                                                        "iif(isnull(a.employment_type),' ',trim(a.employment_type))  as [Employment Type]," & _
                                                        "Format(a.left_date,'dd/MM/yyyy') as  [Left Date],clng(iif(isnull(a.is_active),0,a.is_active)) as is_active,a.comp_id,a.employee_id,i.company_nm as [Company Name] ,trim(a.machine_no) as [Machine No],iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_num into " & ea & _
                                                        " From ((((employees  a  inner join branch_master   b on   a.branch_id = b.id ) inner join emp_common_master   c on  (a.department_id = c.id and c.tag_type = 'department' ))  inner join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') ) inner join  category_master_tra   f  on  a.category_id=f.id) inner join  company_detail i on a.comp_id=i.id Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"
                adoCmd.ExecuteNonQuery()
                ' Sums the per-day fractions per employee, reason and month. For a half-day leave
                ' from the 3rd to the 5th inside the window, three rows of 0.5 give taken = 1.5
                ' for that month.
                adoCmd.CommandText = " select  c.[Employee Code],c.[Employee Name],c.[Branch],c.Department,c.Designation,trim(c.[Machine No]) as [Machine No],c.[Company Name],iif(isnumeric(trim(c.[employee code]))=True, right(String(49,'0') + c.[Employee Code],49),trim(c.[employee code])) as row_num, a.employee_id,a.leave_id,a.reason,trim(d.disp_name) as disp_name,a.cMonth,a.cMonthName,a.cYear,sum(a.MM) as taken from (( " & em1 & " a inner join emp_common_master d on (a.leave_id = d.id) )  inner join " & ea & " c on c.employee_id = a.employee_id) inner join " & ep & " as e on e.emp_id = a.employee_id group by c.[Employee Code],c.[Employee Name],c.[Branch],c.Department,c.Designation,c.[Machine No],c.[Company Name] , a.employee_id,a.leave_id,a.reason,d.disp_name,a.cMonth,a.cMonthName,a.cYear order by iif(isnumeric(trim(c.[employee code]))=True, right(String(49,'0') + c.[Employee Code],49),trim(c.[employee code]))"

                ' InitializeDataAdapter binds the shared AccessDataAdapter to adoCmd, so the fill
                ' runs the select assigned just above within the same transaction.
                InitializeDataAdapter(adoCmd, "ACCESS")
                AccessDataAdapter.Fill(ds, "Emp_Leave")
                ' Renames the month and year columns after the fill so consumers see Month,
                ' MonthName and Year.
                ds.Tables("Emp_Leave").Columns("cMonth").ColumnName = "Month"
                ds.Tables("Emp_Leave").Columns("cMonthName").ColumnName = "MonthName"
                ds.Tables("Emp_Leave").Columns("cYear").ColumnName = "Year"
            Catch ex As Exception
                ' The exception is only displayed; the function still returns ds, which may lack
                ' the "Emp_Leave" table.
                MsgBox(ex.Message)
            Finally
                ' Runs on success as well, so nothing done under the transaction is committed.
                If tran IsNot Nothing Then tran.Rollback()
                ' Uses the module's strConstring rather than the connectionString argument, and
                ' runs whether the queries succeeded or not.
                Drop_Table(strConstring, Emp_TableNm)
            End Try
        End Using
        Return ds

    End Function
    ''' <summary>
    ''' Returns table "Shift_Schedule" with one row per selected employee per calendar day from
    ''' dt_Start to dt_End, giving the employee's default shift and the shift actually scheduled
    ''' that day.
    ''' </summary>
    Function MySP_EmpShiftSchedule(ByVal connectionString As String, _
        ByVal Emp_TableNm As String, _
        ByVal dt_Start As DateTime, _
        ByVal dt_End As DateTime, Optional ByVal strDbType As String = "ACCESS") As DataSet

        Dim ds As DataSet = New DataSet
        Dim ep As String = Emp_TableNm
        Using adoconn As OleDbConnection = New OleDbConnection(connectionString)
            Dim adoCmd As New OleDbCommand
            Try
                adoconn.Open()

                adoCmd.Connection = adoconn
                adoCmd.Parameters.Add("@dt_Start", OleDbType.Date, 10).Value = dt_Start
                adoCmd.Parameters.Add("@dt_End", OleDbType.Date, 10).Value = dt_End
                ' The day-offset table is created without a transaction and removed explicitly
                ' after the fill.
                Dim strTempDayTable As String = Create_RandomTableName() & "_temp_mycalender"
                adoCmd.CommandText = "create table  " & strTempDayTable & "([Days] number) "
                adoCmd.ExecuteNonQuery()
                ' Fills the Days column with offsets that the query adds to dt_Start; only offsets
                ' from 0 to datediff(dt_Start, dt_End) are used.
                Month_Calender(adoconn, adoCmd, CType(dt_Start, Date), CType(dt_End, Date), strTempDayTable, "Days", "N")
                ' Cross-joins employees having any emp_shift_schedule row in the window with every
                ' day in it, using Jet's [select ...]. AS alias derived-table form, then
                ' left-joins the schedule for that exact day by comparing formatted timestamps.
                ' Curr_Shift is 'NA' with no schedule row, the first 5 characters of the
                ' emp_common_master name for ids 1001 or 1002, and otherwise the first 4
                ' characters of the shift_master name. Employees are kept when left_date is
                ' 1900/01/01 or on or after dt_Start.
                adoCmd.CommandText = "select Format(a.days,'yyyy')  as ShiftYear,Format(a.days,'MM')  as ShiftMonth,Format(a.days,'MMMM')as " & _
                        " month_name,Format(a.days,'dd') as month_day,Mid(Format(a.days,'ddd'),1,2) as week_name,iif(isnull(a.days),'01/01/1900',a.days) as month_date,iif(isnull(a.employee_id),0,a.employee_id) as employee_id," & _
                        "a.shift_id,ShiftName, format( iif(isnull(f.shift_start),'01/01/1900 00:00:00',f.shift_start),'hh:mm') as shift_start, format( iif(isnull(f.shift_end),'01/01/1900 00:00:00',f.shift_end),'hh:mm' ) as shift_end," & _
     "Switch (Isnull(b.curr_shift_id),'NA' ,(b.curr_shift_id=1001 or b.curr_shift_id=1002) ,Mid(iif(isnull(Trim(d.disp_name)),'',Trim(d.disp_name)),1,5) ,True, Mid(iif(isnull(Trim(c.disp_name)),'',Trim(c.disp_name)),1,4))  as Curr_Shift, e.Employee_Code as [Employee Code], " & _
                        "Trim(e.employee_fname) + ' ' + iif(isnull(Trim(e.employee_lname)),'',Trim(e.employee_lname)) as  [Employee Name],br.name as [Branch], Trim(g.name) as  [Department], Trim(h.name) as  [Designation],e.machine_no as [Machine No],Trim(i.company_nm) as [Company Name],iif(isnumeric(trim(e.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(e.employee_code)) as row_num " & _
                        "From  (((((((((select * From (select distinct MyCalender.strdate as days,TempEmp.employee_id,TempEmp.shift_id,TempEmp.shiftname From  " & _
                        "(select distinct a.employee_id,a.shift_id,b.disp_name as shiftname  from (employees a inner join " & _
                        "shift_master b on a.shift_id=b.id) inner join emp_shift_schedule c on a.employee_id=c.employee_id " & _
                        "where a.employee_id in(select emp_id from " & ep & ") and c.month_date between Cdate(@dt_Start)" & _
                        " and Cdate(@dt_End) ) as TempEmp ,  " & _
                        "[select dateadd('d', days ,cdate(@dt_Start)) as strdate  from " & strTempDayTable & _
                        " where (days between 0 and datediff('d',cdate(@dt_Start),cdate(@dt_End)) ) ]. AS  MyCalender) as TempShiftDays) as a left  join emp_shift_schedule " & _
                        "b on (Format(a.days,'yyyy-MM-dd hh:mm:ss')=Format(b.month_date,'yyyy-MM-dd hh:mm:ss')" & _
                        " and a.employee_id=b.employee_id)) left  join shift_master c on b.curr_shift_id=c.id) " & _
                        " left  join shift_master f on a.shift_id=f.id)  left  join emp_common_master d on b.curr_shift_id=d.id) " & _
                        " inner join employees e  on (a.employee_id=e.employee_id and (e.left_date =Cdate('1900/01/01') or e.left_date >= Cdate(@dt_Start ))))  inner join branch_master br on e.branch_id=br.id) inner join " & _
                        "emp_common_master g on (e.department_id=g.id and g.tag_type='department')) " & _
                        "inner join emp_common_master h on (e.designation_id=h.id and h.tag_type='designation')) " & _
                        "inner join company_detail i on e.comp_id=i.id  order by iif(isnumeric(trim(e.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(e.employee_code))"
                InitializeDataAdapter(adoCmd, "ACCESS")
                AccessDataAdapter.Fill(ds, "Shift_Schedule")
                ' Reached only when the fill succeeds; an exception jumps past this drop.
                adoCmd.CommandText = "drop table  " & strTempDayTable & ""
                adoCmd.ExecuteNonQuery()

            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                ' The caller's employee table is handed to Drop_Table in every outcome, through
                ' strConstring.
                Drop_Table(strConstring, Emp_TableNm)
            End Try
        End Using
        Return ds
    End Function
    ''' <summary>
    ''' Returns two tables: "Shift_Schedule" with every employee column as text, and "Salary_Report"
    ''' that turns each field named in the comma-separated DispFields into its own row per employee,
    ''' ordered by employee code and field name.
    ''' </summary>
    Function MySP_EmployeeInfoList(ByVal connectionString As String, _
    ByVal Emp_TableNm As String, _
    ByVal DispFields As String, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim ds As DataSet = New DataSet
        Dim ep, et, e5 As String
        Dim tran As OleDbTransaction
        ep = Emp_TableNm
        et = Create_RandomTableName() & "_TempEmp"
        Dim ei As String = Create_RandomTableName() & "_TempEmpInfo"
        e5 = Create_RandomTableName() & "_EmpInfoFinal"
        Using adoconn As OleDbConnection = New OleDbConnection(connectionString)
            Dim adoCmd As New OleDbCommand
            Try
                adoconn.Open()
                ' As in the leave summary, this transaction is rolled back in Finally and never
                ' committed.
                tran = adoconn.BeginTransaction()
                adoCmd.Connection = adoconn
                adoCmd.Transaction = tran
                ' Joins the selected employees to their lookup names; the address and blood group
                ' joins are left joins, so missing lookups give empty or null text instead of
                ' dropping the employee. The V-prefixed copies of branch, department, designation
                ' and machine number ride along unchanged into every row of the final pivot.
                adoCmd.CommandText = "select distinct Cstr(a.employee_code) as [Employee Code]," & _
                                        " Cstr(Trim(a.employee_fname) + ' ' + iif(isnull(Trim(a.employee_lname)),'',Trim(a.employee_lname))) as " & _
                                        "[Employee Name] ," & _
                                        " Cstr(iif(isnull(Trim(a.father_fname)),'',Trim(a.father_fname)) + ' ' + iif(isnull(Trim(a.father_lname)),'',Trim(a.father_lname)))  as [Father Name] , " & _
                                        " Cstr(Trim(b.name)) as  Branch," & _
                                        " Cstr(Trim(c.name)) as  [Department]," & _
                                        " Cstr(Trim(d.name))as  [Designation]," & _
                                        " Cstr(Trim(e.name)) as [Category] ," & _
                                        " Cstr( Format(a.birth_date,'dd-MM-yyyy')) as  [Birth Date] ," & _
                                        " Cstr(Format(a.join_date,'dd-MM-yyyy'))  as  [Joining Date] ," & _
                                        " Cstr(Trim(a.gender)) as [EMP Gender] ," & _
                                        " Cstr(iif(isnull(Trim(a.employment_type)),'',a.employment_type))  as [Employment Type] ," & _
                                        " Cstr(Trim(f.name)) as [Grade] ," & _
                                        " a.card_no as [Card No] , " & _
                                        " Cstr(iif(isnull(Trim(a.monther_fname)),'',Trim(a.monther_fname)) + ' ' + iif(isnull(Trim(a.monther_lname)),'',Trim(a.monther_lname))) as [Mother Name] , " & _
                                        " Cstr(iif(isnull((res_address1 + ' ' + iif(isnull(res_address2),'',res_address2) + ', ' + j.name + ', '+ k.name +'-' + iif(isnull(a.res_pincode),'',a.res_pincode) + ', ' + l.name)),'',(res_address1 + ' ' + iif(isnull(res_address2),'',res_address2) + ', ' + j.name + ', '+ k.name +'-' + iif(isnull(a.res_pincode),'',a.res_pincode) + ', ' + l.name))) as [Residential Address], " & _
                                        " Cstr(iif(isnull((per_address1 + ' ' + iif(isnull(Trim(per_address2)),'', Trim(per_address2)) + ', ' + Trim(m.name) + ', '+ Trim(n.name) +'-' +   iif(isnull(a.per_pincode),'',a.per_pincode) + ', ' + o.name)),'',(per_address1 + ' ' + iif(isnull(Trim(per_address2)),'', Trim(per_address2)) + ', ' + Trim(m.name) + ', '+ Trim(n.name) +'-' +   iif(isnull(a.per_pincode),'',a.per_pincode) + ', ' + o.name))) as [Permanent Address] ,  " & _
                                        " Cstr(iif(isnull(a.res_phone_no),'',Trim(a.res_phone_no))) as  [Phone No]," & _
                                        " Cstr(iif(isnull(a.res_mobile_no),'',a.res_mobile_no))  as [Mobile No]," & _
                                        " Cstr(iif(isnull(Trim(a.email)),'',Trim(a.email)))  as [Email ID]," & _
                                        " Cstr(iif(isnull(a.extension_no),'',a.extension_no)) as [Extension No], " & _
                                        "Cstr(iif(isnull(a.marital_status),'',a.marital_status)) as  [Marital Status]," & _
                                        " Cstr(p.name) as  [Blood Group], " & _
                                        "Cstr(iif(isnull(a.machine_no),'',a.machine_no)) as [Machine No],Cstr(iif(isnull(a.bank_account),'',a.bank_account))   as [Bank A/C No], Cstr(iif(isnull(a.bank_name),'',a.bank_name)) as  [Bank Name], Cstr(iif(isnull(a.bank_branch_name),'',a.bank_branch_name))  as [Branch Name]," & _
                                        " Cstr(iif(isnull(a.code_ifsc),'',a.code_ifsc)) as  [IFSC Code]," & _
                                        " Cstr(iif(isnull(a.emergency_no),'',a.emergency_no)) as  [Emergency No]," & _
                                        " Cstr(iif(isnull(Trim(a.spouse_fname)),'',Trim(a.spouse_fname)) + ' ' + iif(isnull(Trim(a.spouse_lname)),'',Trim(a.spouse_lname))) as  [Spouse Name]," & _
                                        " Cstr(q.name) as [Shift Name] ," & _
                                        "Cstr(a.[employee_id]) as [employee_id]," & _
                                        "Cstr(b.name) as VBranch ," & _
                                        " Cstr(Trim(c.name)) as [VDepartment]," & _
                                        " Cstr(Trim(d.name)) as [VDesignation]," & _
                                        " Cstr(iif(isnull(a.machine_no),'',a.machine_no)) as [VMachine No]," & _
                                        "Cstr(Trim(i.company_nm)) as [Company Name],iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_num   Into " & et & _
                                        " from ((((((((((((((employees a inner join " & ep & " as emp on a.employee_id=emp.emp_id) inner join branch_master b on a.branch_id=b.id) inner join emp_common_master c on (a.department_id=c.id and c.tag_type='department' )) inner join emp_common_master d on( a.designation_id=d.id and d.tag_type='designation'))  inner join company_detail i on a.comp_id=i.id) inner join category_master_tra e on a.category_id=e.id)" & _
                                                                    " inner join emp_common_master f on (a.grade_id=f.id and f.tag_type='grade'))" & _
                                                                    " left join country_state_city j on (a.res_city_id=j.id and j.tag_type='city' ))left join country_state_city k on (a.res_state_id=k.id and k.tag_type='state' ))left  join country_state_city l on (a.res_country_id=l.id and l.tag_type='country')) left  join country_state_city m on (a.per_city_id=m.id and m.tag_type='city')) left  join country_state_city n on (a.per_state_id=n.id and n.tag_type='state')) left  join country_state_city o on(a.per_country_id=o.id and o.tag_type='country')) left  join emp_common_master p on (a.bloodgroup=p.id and p.tag_type='bloodgroup')) left  join shift_master q on a.shift_id=q.id  " & _
                                                                    "Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc "
                adoCmd.ExecuteNonQuery()
                ' Re-casts and trims every column to text, which lets any chosen field share the
                ' single Field_Value column in the union built below. Row_num is not carried into
                ' this table.
                adoCmd.CommandText = "SELECT CStr([Employee Code]) as [Employee Code], CStr([Employee Name]) as [Employee Name], CStr([Father Name]) as [Father Name],Trim(Cstr([Branch])) as [Branch],Trim(CStr([Department])) as [Department],CStr([Designation]) as [Designation],Trim(CStr([Category])) as [Category],CStr([Birth Date]) as [Birth Date],CStr([Joining Date]) as [Joining Date],Cstr([EMP Gender]) as [EMP Gender],Cstr([Employment Type]) as [Employment Type],Cstr([Grade]) as [Grade],Cstr([Card No]) as [Card No],Cstr([Mother Name]) as [Mother Name],Cstr([Residential Address]) as [Residential Address],Cstr([Permanent Address]) as [Permanent Address],Cstr([Phone No]) as [Phone No],Cstr([Mobile No]) as [Mobile No],Cstr([Email ID]) as [Email ID],Cstr([Extension No]) as [Extension No],Trim(Cstr([Marital Status])) as [Marital Status],Trim(Cstr([Blood Group])) as [Blood Group],Cstr([Machine No]) as [Machine No],Cstr([Bank A/C No]) as [Bank A/C No],Cstr([Bank Name]) as [Bank Name],Cstr([Branch Name]) as [Branch Name],Trim(Cstr([IFSC Code])) as [IFSC Code],CStr([Emergency No]) as [Emergency No],CStr([Spouse Name]) as [Spouse Name],trim(CStr([Shift Name])) as [Shift Name],CStr([VBranch]) as [VBranch],CStr([VDepartment]) as [VDepartment],CStr([VDesignation]) as [VDesignation],CStr([employee_id]) as [employee_id],CStr([VMachine No]) as [VMachine No],Trim(CStr([Company Name])) as [Company Name]  Into  " & ei & "    FROM  " & et & " "
                adoCmd.ExecuteNonQuery()
                adoCmd.CommandText = "select * from  " & ei
                InitializeDataAdapter(adoCmd, "ACCESS")
                AccessDataAdapter.Fill(ds, "Shift_Schedule")
                ' An empty DispFields splits into one empty name, which fails the column check
                ' below and throws.
                Dim DispNameArray() As String = DispFields.Split(","c)
                Dim strMainSelQuery As String = ""
                For jj As Integer = 0 To DispNameArray.Length - 1
                    Dim sno As Integer = jj + 1
                    Dim fValue As String = DispNameArray(jj)
                    ' Brackets are stripped and the name is trimmed only for lookup; Field_Name
                    ' keeps any spaces, so "Branch, Grade" stores ' Grade' with a leading space.
                    fValue = fValue.Replace("[", "")
                    fValue = fValue.Replace("]", "")
                    Dim colName As String = fValue.Trim()
                    ' Only columns of the filled table may be used, which keeps arbitrary text out
                    ' of the bracketed column reference. The throw is caught below and shown with
                    ' MsgBox.
                    If Not ds.Tables("Shift_Schedule").Columns.Contains(colName) Then
                        Throw New ArgumentException("Unknown display field: " & colName, "DispFields")
                    End If
                    ' DataColumnCollection lookup ignores case, so this swaps in the column's real
                    ' spelling.
                    colName = ds.Tables("Shift_Schedule").Columns(colName).ColumnName
                    ' Each field adds one select whose sno is its position in DispFields; single
                    ' quotes in the name are doubled to stay a valid SQL literal. UNION removes
                    ' rows that repeat exactly across these selects.
                    strMainSelQuery = strMainSelQuery & "select " & sno.ToString & " as sno, '" & fValue.Replace("'", "''") & "' as Field_Name,[" & colName & "] as Field_Value,[employee_id],[Employee Code],VBranch,VDepartment,VDesignation,[VMachine No],[Company Name]  from  " & ei & "    union   "
                Next
                ' Strips the trailing "union   ", five letters plus three spaces, leaving only the
                ' four spaces before it.
                strMainSelQuery = Left(strMainSelQuery, strMainSelQuery.Length - 8)
                ' Stores the pivoted rows so the final select can compute row_num and sort them.
                adoCmd.CommandText = " select m.* into " & e5 & "  from  ( " & strMainSelQuery & " )as m"
                adoCmd.ExecuteNonQuery()
                ' Sorts by zero-padded employee code, then employee_id, then Field_Name, so each
                ' employee's fields appear together.
                adoCmd.CommandText = "select a.*,iif(isnumeric(trim(a.[Employee Code]))=True, right(String(49,'0') + a.[Employee Code],49),trim(a.[Employee Code])) as row_num from  " & e5 & "  as a order by iif(isnumeric(trim(a.[Employee Code]))=True, right(String(49,'0') + a.[Employee Code],49),trim(a.[Employee Code])), a.employee_id,a.Field_Name"
                InitializeDataAdapter(adoCmd, "ACCESS")
                AccessDataAdapter.Fill(ds, "Salary_Report")
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                ' Rollback here runs after both fills have already copied their rows into ds.
                If tran IsNot Nothing Then tran.Rollback()
                Drop_Table(strConstring, Emp_TableNm)
            End Try
        End Using
        Return ds
    End Function
End Module
