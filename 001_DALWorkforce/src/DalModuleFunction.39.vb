' Builds overtime and time-loss reports, a report of repeated late or early days, and an
' attendance recalculation over an Access-style database through OleDb. Both report functions
' follow one path. They open a connection and begin a transaction, bind the start and end dates,
' and run any SELECT INTO steps into randomly named work tables. They then fill a DataSet through
' InitializeDataAdapter and AccessDataAdapter, roll back, and drop the caller's employee table
' named in strTableName. The third function finds the pay period holding a date and passes it to
' Attendance_Process_ById. Errors are shown with MsgBox and are not rethrown.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Partial Module DalModuleFunction

#Region "Weekly OT Report"
    ''' <summary>
    ''' Which query runs depends on strCaller: "DATEWISE" gives daily overtime per employee,
    ''' "DEP_WISE" gives daily overtime totalled per department, and any other value gives the
    ''' time-loss query. strTableName must name a table with an emp_id column, because it limits the
    ''' employees joined. strDbType is not read.
    ''' </summary>
    Public Function MySP_OverTime_Register(ByVal connectionString As String, ByVal strTableName As String, ByVal dtpFrom As System.DateTime, ByVal dtTo As System.DateTime, ByVal strCaller As String, _
                                     Optional ByVal strDbType As String = "ACCESS") As System.Data.DataSet
        'This Function Is Used To Get Weekly Overtime Sheet Report For All Employees
        Dim thetransaction As OleDb.OleDbTransaction
        ' This DataSet is returned even after an error, holding whatever was filled by then,
        ' possibly no table.
        Dim ds As New DataSet
        Dim strTempName, CalTableName As String
        CalTableName = strTableName
        ' A midnight end date becomes 23:59:59 of the same day, so the BETWEEN test includes the
        ' whole last day. For example, 7 March 00:00 becomes 7 March 23:59:59.
        dtTo = dtTo.AddHours(23).AddMinutes(59).AddSeconds(59)
        strTempName = Create_RandomTableName() + "_DailyAtt"
        Using con As New OleDbConnection(connectionString)
            Dim sqlcmd As New OleDb.OleDbCommand
            Try
                con.Open()
                thetransaction = con.BeginTransaction()
                With sqlcmd
                    .Connection = con
                    .Transaction = thetransaction
                    ' OleDb binds parameters by position, not by name, so these two must be added
                    ' in the order @dt_start and then @dt_end appear in each query text.
                    .Parameters.Add("@dt_start", OleDbType.Date, 16).Value = dtpFrom
                    .Parameters.Add("@dt_end", OleDbType.Date, 16).Value = dtTo
                    If strCaller = "DATEWISE" Then
                        ' Copies one row per employee per day into the work table, keeping only
                        ' employees whose ot_alwd is YES in any letter case. Overtime minutes are
                        ' shown as hours:minutes, so 135 becomes 135\60 = 2 and 135 Mod 60 = 15,
                        ' giving "2:15". Zero or negative minutes show "0". A null ot_minute fails
                        ' the first Switch test and is then treated as 0, giving "0:00".
                        sqlcmd.CommandText = "select a.emp_id as employee_id,Format(a.att_month,'dd') as sno,a.att_month as month_date,Switch (ot_minute <= 0,'0',True,(iif(isnull(ot_minute),0,ot_minute)\60 & ':'  & Format(iif(isnull(ot_minute),0,ot_minute) Mod 60,'00'))) as day_status,c.card_no ,c.Employee_Code, Trim(c.employee_fname) + ' ' + trim(iif(isnull(c.employee_lname),'',Trim(c.employee_lname))) as [Employee Name],Trim(f.name) as [Branch], Trim(g.name)  as [Department], Trim(h.name) as  [Designation],c.machine_no as [Machine No],Trim(i.company_nm) as [Company Name] into " & strTempName & " from (((((finalday_attendance a  inner join " & CalTableName & " emp on a.emp_id=emp.emp_id) inner join employees c on (a.emp_id=c.employee_id and ucase(c.ot_alwd)='YES')) inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id where (cdate(a.att_month) between cdate(@dt_start) and cdate(@dt_end))"
                        ' Creates and fills the work table that the next query reads back.
                        .ExecuteNonQuery()
                        ' Numeric employee codes are left-padded with zeros to 49 characters, so
                        ' text sorting follows number order: "7" sorts before "12". Codes that are
                        ' not numeric sort by their trimmed text. Rows are ordered by date first.
                        .CommandText = "select *,iif(isnumeric(trim([Employee_Code]))=True, right(String(49,'0') + [Employee_Code],49),trim([Employee_Code])) as Row_num from " & strTempName & " where  employee_id<>0  order by month_date, iif(isnumeric(trim([Employee_Code]))=True, right(String(49,'0') + [Employee_Code],49),trim([Employee_Code])) "
                    ElseIf strCaller = "DEP_WISE" Then
                        ' Adds up each day's overtime minutes per department, date and company,
                        ' with negative minutes counted as 0, and formats the total as
                        ' hours:minutes. Branch, Designation and Machine No are empty strings, so
                        ' those columns exist without data. No ORDER BY is given.
                        .CommandText = "select BB.month_date,iif(isnull(BB.Ot),0,BB.Ot)\60 & ':'  & Format(iif(isnull(BB.Ot),0,BB.Ot) Mod 60,'00') as Total_OT,department,'' as Branch,'' as Designation,'' as [Machine No],[Company Name] From (select  Format(sum(AA.day_status),'standard')  as Ot,AA.department,AA.month_date,Trim(AA.[Company Name]) as [Company Name] From  (select a.emp_id as employee_id,Format(a.att_month,'dd') as sno,a.att_month as month_date,Switch (ot_minute <= 0,0 ,True,iif(isnull(ot_minute),0,ot_minute)) as day_status,c.card_no ,c.Employee_Code, Trim(c.employee_fname) + ' ' + iif(isnull(c.employee_lname),'',Trim(c.employee_lname)) as [Employee Name],Trim(g.name) as  [Department],Trim(i.company_nm) as [Company Name]   from ((((finalday_attendance a inner join " & CalTableName & " emp on a.emp_id=emp.emp_id) inner join employees c on (a.emp_id=c.employee_id and ucase(c.ot_alwd)='YES')) inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department'))  inner join company_detail i on c.comp_id=i.id where (cdate(a.att_month) between cdate(@dt_start) and cdate(@dt_end))) as AA group by department,month_date,[Company Name] )as BB"
                        '                        **************************************  Time loss ***************************************************
                    Else
                        ' Keeps days with late arrival or a nonzero early_dep_minute. A negative
                        ' early_dep_minute is time stayed past the shift (OverStay), and a
                        ' positive one is an early leave. ExcessHour is worked minutes above
                        ' shift_minute, or 0 when there are none. total_loss is late plus early
                        ' minutes unless the excess exceeds them. For example, late 20 and early
                        ' 15 with excess 10 gives "0:35", while excess 40 gives "0:00". Unlike the
                        ' overtime queries, this one has no ot_alwd filter.
                        .CommandText = "select TL.Att_month, Format(TL.shift_start,'Short Time') as shift_start ,Format(TL.shift_end,'Short Time') as shift_end ,Trim(TL.disp_name) as disp_name ,TL.employee_id, cstr(int(sum(TL.shift_late_minute)\60))+':'+ Format((sum(TL.shift_late_minute) Mod 60),'00') as day_status,sum(late_arrno) as No_Days, cstr(Int(sum(TL.early_dep_minute)\60))+':'+ Format(sum(TL.early_dep_minute) Mod 60,'00') as OverStay,sum(TL.late_depno) as LateDep_Days, cstr(Int(sum(TL.Early_Hour)\60))+':'+ Format(sum(TL.Early_Hour) Mod 60,'00') as Early_hour,sum(TL.Early_depNo) as EarlyDep_Days,cstr(Int(sum(TL.ExcessHour)\60))+':'+ Format(sum(TL.ExcessHour) Mod 60,'00') as ExcessHour,iif((sum(TL.ExcessHour)>(sum(TL.shift_late_minute)+ sum(TL.Early_Hour))),'0:00',cstr(int((sum(TL.shift_late_minute)+sum(TL.Early_Hour))\60))+':'+ Format((sum(TL.shift_late_minute)+sum(TL.Early_Hour)) Mod 60,'00')) as total_loss, TL.card_no , TL.Employee_Code, TL.[Employee Name],TL.[Branch], TL.[Department], TL.[Designation],[Machine No],Trim(TL.[Company Name]) as [Company Name] from (select Att_month,a.emp_id as employee_id,iif (shift_late_minute<0,0,shift_late_minute) as shift_late_minute,iif (shift_late_minute<=0,0,1) as late_arrno,iif (early_dep_minute<0,-(early_dep_minute),0) as early_dep_minute,iif(early_dep_minute<0,1,0) as late_depno,iif(early_dep_minute>0,early_dep_minute,0) as Early_Hour,iif (early_dep_minute>0,1,0) as Early_depNo,iif((iif(isnull(Tot_Min),0,Tot_Min)-(iif(isnull(j.shift_minute),0,j.shift_minute)))>0, (iif(isnull(Tot_Min),0,Tot_Min)-iif(isnull(j.shift_minute),0,j.shift_minute)),0) as ExcessHour,j.disp_name ,j.shift_start ,j.shift_end,c.card_no, c.Employee_Code, Trim(c.employee_fname) + ' ' + iif(isnull(c.employee_lname),'',Trim(c.employee_lname)) as [Employee Name],Trim(f.name) as [Branch], Trim(g.name) as [Department], Trim(h.name) as [Designation],c.machine_no as [Machine No],Trim(i.company_nm) as [Company Name],iif(isnumeric(trim(c.employee_code))=True, right(String(49,'0') + c.employee_code,49),trim(c.employee_code)) as row_num from ((((((finalday_attendance a inner join " & CalTableName & " emp on a.emp_id=emp.emp_id) inner join employees c on a.emp_id=c.employee_id) inner join branch_master f on c.branch_id=f.id) inner join emp_common_master g on (c.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (c.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on c.comp_id=i.id) inner join shift_master j on j.id =c.shift_id where (cdate(a.att_month) between cdate(@dt_start) and cdate(@dt_end)) and (a.shift_late_minute>0 or a.early_dep_minute < 0 or a.early_dep_minute >0) )as TL group by employee_id,card_no,Employee_Code,[Employee Name],[Branch], [Department], [Designation],[Machine No],[Company Name],Att_month,shift_start ,shift_end ,disp_name order by iif(isnumeric(trim(TL.employee_code))=True, right(String(49,'0') + TL.employee_code,49),trim(TL.employee_code))"
                    End If
                End With
                ' The command, with its connection and transaction, goes to InitializeDataAdapter,
                ' and Fill then runs through AccessDataAdapter. That member is not declared in
                ' these functions, so keep these calls in this order.
                InitializeDataAdapter(sqlcmd, "ACCESS")
                ' Only "TOTAL_LOSS" names the table TimeLoss_Daily. Every other caller, including
                ' other values that ran the time-loss query, gets Salary_Report.
                If strCaller = "TOTAL_LOSS" Then
                    AccessDataAdapter.Fill(ds, "TimeLoss_Daily")
                Else
                    AccessDataAdapter.Fill(ds, "Salary_Report")
                End If
                ' The rows have already been read into ds, so the transaction is ended without
                ' committing anything done under it.
                thetransaction.Rollback()
            Catch ex As Exception
                ' On failure the error is shown to the user and not thrown, so callers must check
                ' ds for missing tables.
                If thetransaction IsNot Nothing Then thetransaction.Rollback()
                MsgBox(ex.Message)
            Finally
                ' The caller's table is dropped on every path, success or error, so it cannot be
                ' reused after this call. This uses strConstring, a value from outside this
                ' function, not the connectionString parameter.
                Drop_Table(strConstring, strTableName)
            End Try
        End Using
        Return ds
    End Function
#End Region
#Region "CO Report"
    ''' <summary>
    ''' intCaller picks the filter: 18 keeps rows with work_id 1004, 19 keeps late arrivals, and any
    ''' other value keeps early departures. intDayNum is the repeat count being reported. strDbType
    ''' is not read.
    ''' </summary>
    Public Function Sp_ConReport(ByVal connectionString As String, ByVal strTableName As String, ByVal dtpFrom As System.DateTime, ByVal dtTo As System.DateTime, ByVal intCaller As Integer, ByVal intDayNum As Integer, Optional ByVal strDbType As String = "ACCESS") As System.Data.DataSet
        'This Function Is Used To Get Monthly Late Arrival Report For All Employees
        Dim thetransaction As OleDb.OleDbTransaction
        Dim ds As New DataSet
        ' Names of the four work tables the steps below create in sequence. Each step reads tables
        ' made by earlier ones.
        Dim strTempName, CalTableName, strwklyTable, strTblTempWklyDtl_C, strTblTempTotMin_C1, strTblTempTotMin_C2 As String
        CalTableName = strTableName
        dtTo = dtTo.AddHours(23).AddMinutes(59).AddSeconds(59)
        strTempName = Create_RandomTableName() + "_DailyAtt"
        Using con As New OleDbConnection(connectionString)
            Dim sqlcmd As New OleDb.OleDbCommand
            Try
                con.Open()
                thetransaction = con.BeginTransaction()
                With sqlcmd
                    .Connection = con
                    .Transaction = thetransaction
                    .Parameters.Add("@dt_start", OleDbType.Date, 16).Value = dtpFrom
                    .Parameters.Add("@dt_end", OleDbType.Date, 16).Value = dtTo
                    ' Each filter ends in " and " because it is placed before the date condition
                    ' in the WHERE clause.
                    Dim strWhereTxt As String = String.Empty
                    If intCaller = 18 Then
                        strWhereTxt = " work_id=1004 and "
                    ElseIf intCaller = 19 Then
                        strWhereTxt = " shift_late_minute>0 and "
                    Else
                        strWhereTxt = " early_dep_minute>0 and "
                    End If
                    'Fetch  Att_Month Date Between Given Range
                    strTblTempWklyDtl_C = Create_RandomTableName() + "_late_emp15"
                    ' Writes intDayNum into every row as day_no, so the next steps can compare
                    ' each row's sequence number against it.
                    .CommandText = "select early_dep_minute ,att_month,l.emp_id,shift_late_minute," & intDayNum.ToString & " as day_no into " & strTblTempWklyDtl_C & " from FinalDay_Attendance l inner join " & CalTableName & " emp on l.emp_id=emp.emp_id where " & strWhereTxt & " (Att_month between Cdate(@dt_start) and Cdate(@dt_end)) order by Att_month"
                    .ExecuteNonQuery()
                    ''Self Join Table For Calculating Serial No
                    strTblTempTotMin_C1 = Create_RandomTableName() + "_late_emp115"
                    ' row_num counts the same employee's rows dated on or before this one. This
                    ' numbers each employee's matching days 1, 2, 3 in date order. Two rows on the
                    ' same date get the same number.
                    .CommandText = "select a.*,(select count(*) from   " & strTblTempWklyDtl_C & "  where emp_id = a.emp_id and att_month <= a.att_month) as row_num into " & strTblTempTotMin_C1 & " from  " & strTblTempWklyDtl_C & " as a"
                    .ExecuteNonQuery()
                    ''Temp Table After First Seq Is fetch Calculating Total Minute And Compare Date Difference 
                    strTblTempTotMin_C2 = Create_RandomTableName() + "_Temp_c"
                    ' Keeps each employee's intDayNum-th matching day as the starting row, with
                    ' totmin 0 and dflag 'N'. late_from is that date minus intDayNum-1 days, so
                    ' with intDayNum 3 a row on 9 March gives 7 March. DISTINCT removes the copies
                    ' made by joining to every q row of the employee.
                    .CommandText = "select distinct p.early_dep_minute,p.shift_late_minute,p.row_num,p.emp_id,p.att_month-(" & intDayNum.ToString & "-1) as late_from,p.att_month,0 as totmin,'N' as dflag into " & strTblTempTotMin_C2 & " from " & strTblTempTotMin_C1 & " p inner join " & strTblTempWklyDtl_C & " q on q.Emp_id=p.Emp_id where p.row_num=q.day_no"
                    .ExecuteNonQuery()
                    ''Get Total Develop Table
                    strwklyTable = Create_RandomTableName() + "_cte_late_emp"
                    ' Adds only the next matching day after each starting row, one step and no
                    ' further. totmin is the gap in days from the starting date. If the gap is
                    ' above intDayNum, totmin becomes 0 and the flag is 'N'; otherwise the flag is
                    ' 'Y'. With intDayNum 3, days on 9 and 10 March give a gap of 1, flag 'Y'. A
                    ' UNION takes column names from its first SELECT, so Delflag comes out as
                    ' dflag.
                    .CommandText = "select m.* into " & strwklyTable & " from (select * from  " & strTblTempTotMin_C2 & " union all select t.early_dep_minute,t.shift_late_minute,t.row_num,t.emp_id,t.Att_month-(" & intDayNum.ToString & "-1) as late_from,t.Att_month,iif((c.totmin + DATEDIFF('d',c.Att_month,t.Att_month)) > " & intDayNum.ToString & ",0,(c.totmin + DATEDIFF('d',c.Att_month,t.Att_month)))as totmin, iif((c.totmin + DATEDIFF('d',c.Att_month,t.Att_month)) > " & intDayNum.ToString & ",'N','Y') as Delflag from (" & strTblTempTotMin_C1 & " t inner join  " & strTblTempTotMin_C2 & " as  c on (t.emp_id=c.emp_id and t.row_num=c.row_num+1)) inner join employees d on t.emp_id=d.employee_id)m"
                    .ExecuteNonQuery()
                    ''Get Final Data
                    .CommandText = "select " & intDayNum.ToString & " as Total_Days,Format(h.Att_month,'dd-MM-yyyy') +'  '+'('+ (Format(h.Att_month,'dddd'))+')' as att_month ,h.Emp_id ,h.early_dep_minute,h.shift_late_minute ,h.totmin ,Format(h.late_from,'dd-MM-yyyy')+' '+'('+ (Format(h.late_from,'dddd'))+')' as late_from,q.employee_code,q.employee_id,Trim(Trim(q.employee_fname) + ' ' +iif(ISNULL(Trim(q.employee_lname)),'',Trim(q.employee_lname))) as Employee_Name,Trim(q.father_fname) +' '+Trim(iif(ISNULL(q.father_lname), '',Trim(q.father_lname))) as Father_Name,q.card_no,Trim(c.name)  as Department,Trim(d.company_nm) as company,Trim(e.name) as Designation,Trim(f.name) as Branch,q.machine_no as Machine_No,iif(isnumeric(trim(q.employee_code))=True, right(String(49,'0') + q.employee_code,49),trim(q.employee_code)) as row_num from ((((" & strwklyTable & " h  inner join employees q on h.Emp_id=q.employee_id) inner join emp_common_master c on (q.department_id=c.id and c.tag_type='department')) inner join company_detail d on q.comp_id =d.id) inner join emp_common_master e on (q.designation_id=e.id and e.tag_type='designation')) inner join branch_master f on q.branch_id=f.id where h.dflag='N' order by iif(isnumeric(trim(q.employee_code))=True, right(String(49,'0') + q.employee_code,49),trim(q.employee_code))"
                End With
                ' The final query keeps only rows with dflag 'N', shows dates as dd-MM-yyyy with
                ' the weekday name, and sorts by the zero-padded employee code.
                InitializeDataAdapter(sqlcmd, "ACCESS")
                ' One table named Template is filled from the final query.
                AccessDataAdapter.Fill(ds, "Template")
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                ' The transaction is rolled back on every path, after success as well, so nothing
                ' done under it is committed.
                If thetransaction IsNot Nothing Then thetransaction.Rollback()
                Drop_Table(strConstring, strTableName)
            End Try
        End Using
        Return ds
    End Function
#End Region

#Region "Attendance Calculation Multi_DB"
    ''' <summary>
    ''' Returns what Attendance_Process_ById returns. If an error is caught, it returns False,
    ''' because that path reaches the end of the function with no Return.
    ''' </summary>
    Public Function Attendance_Process_ByTransaction(ByVal connectionString As String, ByVal intEmp_id As Integer, Optional ByVal dt_Calculate As Date = #12:00:00 AM#) As Boolean
        'This function Call Attendance Calculation Procedure With CategoryWise Attendance Date (Added 6 July 2012)
        Dim thetransaction As OleDb.OleDbTransaction
        Dim sqlcmd As OleDb.OleDbCommand
        Dim dtAsOnDate_R As New DataTable
        Dim dtOverlapTbl_R As New DataTable
        ' The default #12:00:00 AM# is midnight on the first day of year 1, which is
        ' Date.MinValue.
        Dim dtCalculate_R As DateTime = dt_Calculate
        Dim dtDateFrom_R, dtDateTo_R, dtAttStart_R As Date
        Dim intMonthStartDate_R As Integer
        Dim strMonth_R As String

        Using sqlConnection As New OleDbConnection(connectionString)
            sqlcmd = New OleDb.OleDbCommand
            Try
                sqlConnection.Open()
                thetransaction = sqlConnection.BeginTransaction()
                With sqlcmd
                    .Connection = sqlConnection
                    .Transaction = thetransaction
                    ' Takes the largest day number among att_start_date values of the employee's
                    ' category. If no row matches, the scalar is DBNull, CInt throws, and the
                    ' catch below handles it.
                    .CommandText = "select max(day(att_start_date)) from category_master_tra a inner join employees b on (a.id=b.category_id and b.employee_id=" & intEmp_id.ToString & ") "
                    intMonthStartDate_R = CInt(.ExecuteScalar())
                    ' With start day 21, a date of 10 March falls in the period from 21 February,
                    ' and 25 March in the one from 21 March. A start day that a month lacks falls
                    ' on its last day: with start day 30, 29 February 2024 starts a period.
                    If dtCalculate_R.Day < Math.Min(intMonthStartDate_R, Date.DaysInMonth(dtCalculate_R.Year, dtCalculate_R.Month)) Then
                        ' "N" marks a date that falls before this month's period start, so its
                        ' period begins in the previous month.
                        strMonth_R = "N"
                    Else
                        strMonth_R = "D"
                    End If

                    If strMonth_R = "N" Then
                        ' The start day is taken in the previous month: on 10 February with start
                        ' day 30 the period starts on 30 January, on 10 March with start day 31 on
                        ' the last day of February.
                        dtAttStart_R = DateAdd(DateInterval.Month, -1, dtCalculate_R.Date)
                    Else
                        dtAttStart_R = dtCalculate_R.Date
                    End If
                    dtAttStart_R = DateSerial(dtAttStart_R.Year, dtAttStart_R.Month, Math.Min(intMonthStartDate_R, Date.DaysInMonth(dtAttStart_R.Year, dtAttStart_R.Month)))
                    dtDateFrom_R = dtAttStart_R
                    ' The period ends the day before the next start, at 23:59 with no seconds, for
                    ' example 21 February to 20 March 23:59, or with start day 30, 29 February to
                    ' 29 March 23:59.
                    dtDateTo_R = DateAdd(DateInterval.Month, 1, dtAttStart_R)
                    dtDateTo_R = DateSerial(dtDateTo_R.Year, dtDateTo_R.Month, Math.Min(intMonthStartDate_R, Date.DaysInMonth(dtDateTo_R.Year, dtDateTo_R.Month))).AddDays(-1).AddHours(23).AddMinutes(59)
                    ' The period is passed as dates along with the connection string. This
                    ' connection and its transaction are not handed over.
                    Dim bIsFlag_R As Boolean = Attendance_Process_ById(connectionString, intEmp_id, dtDateFrom_R, dtDateTo_R, False, "ACCESS")
                    Return bIsFlag_R
                End With
            Catch ex As Exception
                ' The error is shown with MsgBox, and the function then falls through to return
                ' False.
                If thetransaction IsNot Nothing Then thetransaction.Rollback()
                MsgBox(ex.Message)
            Finally
            End Try
        End Using
    End Function
#End Region

End Module
