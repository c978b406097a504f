' Builds leave-balance and daily-attendance report DataSets from an Access database through OleDb,
' and merges staged punch records into the device attendance table. The two report functions copy
' the caller's employee-list table into a randomly named table, then chain SELECT ... INTO
' statements where each temp table feeds the next, ending with a data-adapter fill into a named
' DataTable. All statements of one call run on one connection inside one transaction set on the
' shared command. The report functions roll that transaction back after filling, while the insert
' function commits. Table names are spliced into the SQL text, so each name passed in must be a
' usable Access table name.
Imports System.Data.OleDb
Partial Module DalModuleFunction
    ''' <summary>
    ''' Returns the DataSet with the per-day leave rows as table MyTaken and the final balance rows
    ''' as table Emp_Leave. Emp_TableNm names a table whose emp_id column selects the employees.
    ''' strDbType is not read, and both adapter setups use ACCESS.
    ''' </summary>
    Public Function MySp_Leave_Detail_Currentbalance(ByVal connectionString As String, ByVal Emp_TableNm As String, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim dscol As New DataSet
        Using sqlConnection1 As New OleDbConnection(connectionString)
            Dim sqlCommand1 As New OleDbCommand
            Dim trans As OleDbTransaction = Nothing
            Dim Tmp_NumTable, Tmp_DateTable, Tmp_TakenTable, Tmp_EmpTable, Tmp_EmpLeaveTable, Tmp_EmpLeaveTableForOpening, TmpLeaveTableForDateDiff As String
            Dim TmpTableForLeaveEncash, TmpTableForJoin, Tmp_WorkingMonth, TmpTableOpening_1, TmpTableOpening_2, TmpTableOpening As String
            Dim PrevDate As Date

            ' Each step's output table gets its own Create_RandomTableName result plus a suffix,
            ' and these names are used only inside this call.
            Tmp_EmpTable = Create_RandomTableName() & "_Emp"
            Tmp_EmpLeaveTable = Create_RandomTableName() & "_EmpLeave"
            TmpLeaveTableForDateDiff = Create_RandomTableName() & "_TempLeavePeriod "
            Tmp_NumTable = Create_RandomTableName() & "_TempTBNum"
            Tmp_DateTable = Create_RandomTableName() & "_DateTable"
            Tmp_TakenTable = Create_RandomTableName() & "_TempTaken"
            TmpTableForJoin = Create_RandomTableName() & "_TempEmpLeaveDojX"
            Tmp_EmpLeaveTableForOpening = Create_RandomTableName() & "_TempEmpLeaveDoj"

            Tmp_WorkingMonth = Create_RandomTableName() & "_TempWorkingMonth"
            TmpTableOpening_1 = Create_RandomTableName() & "_TempOpening_1"
            TmpTableOpening_2 = Create_RandomTableName() & "_TempOpening_2"
            TmpTableOpening = Create_RandomTableName() & "_TempOpening"

            TmpTableForLeaveEncash = Create_RandomTableName() & "_TempEncashDay"
            Try
                sqlConnection1.Open()
                trans = sqlConnection1.BeginTransaction()
                sqlCommand1.Connection = sqlConnection1
                sqlCommand1.Transaction = trans
                ' PrevDate starts as today's date but is overwritten by the Calc_Month lookup
                ' below, and that lookup value is what later becomes CurrMonth.
                Dim PresentDate As Date = Now
                PrevDate = PresentDate.Date

                sqlCommand1.CommandText = " select * into " & Tmp_EmpTable & " from " & Emp_TableNm & ""
                sqlCommand1.ExecuteNonQuery()

                ' ExecuteScalar returns the first column of the first row, so if several months
                ' are flagged, the first one returned wins.
                sqlCommand1.CommandText = "select att_month from Calc_Month where IsCalcMonth=true"
                PrevDate = sqlCommand1.ExecuteScalar()

                ' For each selected employee, the leave year runs from their latest emp_leave
                ' for_year to one day before the same day a year later. Later steps count leave,
                ' entitlements and encashment only inside this window. Employees with no emp_leave
                ' row get no window and drop out of every inner join that uses it.
                sqlCommand1.CommandText = "select a.employee_id,max(a.for_year) as dtStart,dateadd('d',-1,(dateadd('yyyy',1,max(a.for_year))) )  as dtEnd into " & TmpLeaveTableForDateDiff & "  from emp_leave a inner join " & Tmp_EmpTable & " b on a.employee_id=b.emp_id group by a.employee_id"
                sqlCommand1.ExecuteNonQuery()
                ' Holds day offsets. The join below needs a row for every offset from 0 up to the
                ' longest leave span, or the trailing days of long leaves are lost.
                sqlCommand1.CommandText = "create table  " & Tmp_NumTable & "(num number)"
                sqlCommand1.ExecuteNonQuery()
                Month_Calender(sqlConnection1, sqlCommand1, "2020-01-01", "2020-12-31", Tmp_NumTable, "num", "N")
                ' Expands each approved leave entry into one row per calendar day by adding each
                ' offset num to leave_from, so a three-day leave yields offsets 0, 1 and 2. taken
                ' is 1 for full day, 0.5 for half day, 0.75 for 3/4 day and 0.25 for any other
                ' status. Only entries lying wholly inside the employee's leave year are kept.
                sqlCommand1.CommandText = "SELECT DISTINCT a.employee_id,a.leave_id,a.leave_status,dateadd('d',b.num,a.leave_from) as strdate,switch(a.leave_status='full day',1,a.leave_status='half day',0.5,a.leave_status='3/4 day',0.75,true,0.25) as taken,a.leave_from AS FromDate,a.leave_till AS ToDate into " & Tmp_DateTable & " FROM (((emp_leave_entry a inner join " & Tmp_NumTable & " b on (b.num between 0 and datediff('d',a.leave_from,a.leave_till))) inner join " & Tmp_EmpTable & " c on (a.employee_id=c.emp_id and a.is_approved='A') )  inner join " & TmpLeaveTableForDateDiff & " d on (a.employee_id=d.employee_id and cdate(a.leave_from)>=d.dtStart and cdate(a.leave_till)<=dtEnd )) WHERE a.leave_id not in (1006,1010)"

                sqlCommand1.ExecuteNonQuery()
                ' DISTINCT rows carry no key, so an autoincrement sno is added to let the loop
                ' update exactly one row at a time.
                sqlCommand1.CommandText = "alter table " & Tmp_DateTable & " add column sno autoincrement"
                sqlCommand1.ExecuteNonQuery()
                sqlCommand1.CommandText = "select * from " & Tmp_DateTable & ""
                Call InitializeDataAdapter(sqlCommand1, "ACCESS")
                AccessDataAdapter.Fill(dscol, "MyTaken")
                Dim dtTaken As Date, TakenVal As Decimal, int_EmpId, intRowNo As Integer
                ' Makes one fn_WO_HO call and one UPDATE per leave day, so cost grows with the
                ' total leave days of all selected employees. The loop reads the filled MyTaken
                ' copy, so its values stay the originals while the table itself is updated.
                For iTaken As Integer = 0 To dscol.Tables("MyTaken").Rows.Count - 1
                    dtTaken = dscol.Tables("MyTaken").Rows(iTaken).Item("strdate")
                    TakenVal = Decimal.Parse(dscol.Tables("MyTaken").Rows(iTaken).Item("taken"))
                    int_EmpId = Integer.Parse(dscol.Tables("MyTaken").Rows(iTaken).Item("employee_id"))
                    intRowNo = Integer.Parse(dscol.Tables("MyTaken").Rows(iTaken).Item("sno"))

                    ' The fn_WO_HO result replaces the day's taken value. It is formatted with the
                    ' invariant culture so the decimal point stays a period in the SQL text
                    ' whatever the machine locale; for example, 0.5 never becomes 0,5.
                    sqlCommand1.CommandText = "update " & Tmp_DateTable & " set taken = " & fn_WO_HO(sqlConnection1, sqlCommand1, int_EmpId, dtTaken, TakenVal, "ACCESS").ToString(System.Globalization.CultureInfo.InvariantCulture) & " where sno =" & intRowNo.ToString()
                    sqlCommand1.ExecuteNonQuery()
                Next

                ' Sums the adjusted daily values per employee and leave id, counting only days
                ' whose date falls in that employee's leave year.
                sqlCommand1.CommandText = "SELECT dt.employee_id,dt.leave_id,SUM(dt.taken) AS taken into " & Tmp_TakenTable & " FROM " & Tmp_DateTable & " dt inner join " & TmpLeaveTableForDateDiff & " b on (dt.employee_id=b.employee_id and cdate(dt.strdate) between b.dtStart and b.dtEnd) GROUP BY dt.employee_id,dt.leave_id "
                sqlCommand1.ExecuteNonQuery()

                ' Collects each employee's entitlement rows for the leave year with their
                ' leave-group rules, replacing nulls with 0, 'No', 'Both' or the sentinel date
                ' that later steps treat as no date. Rules come from leavegroup_master matched on
                ' group, leave id and start month. A rule applies only if its gender equals the
                ' employee's or is Both.
                sqlCommand1.CommandText = "SELECT DISTINCT a.employee_id,a.leave_id,a.leave_group,iif(ISNULL(a.opening),0,a.opening) AS opening,iif(isnull(a.Previous_Balance),0,a.Previous_Balance) as Previous_Balance,iif(isnull(a.Already_Availed),0,a.Already_Availed) as Already_Availed,a.for_year,iif(ISNULL(c.negative_alwd),'No',c.negative_alwd) AS negative_alwd,iif(ISNULL(c.after_probation),'No',c.after_probation) as after_probation,iif(ISNULL(c.Auto_Credited),'No',c.Auto_Credited) as Auto_Credited,iif(isnull(c.Monthly_Credit),0,c.Monthly_Credit) as Monthly_Credit,iif(isnull(c.Ded_Priority),0,c.Ded_Priority) as Ded_Priority,iif(ISNULL(c.max_negative_leave),0,c.max_negative_leave) AS max_negative_leave,iif(isnull(b.probation_month),0,b.probation_month) as emp_probation,iif(isnull(b.join_date),'1900-01-01',b.join_date) as DOJ,cdate('" & PrevDate.ToString("yyyy-MM-dd") & "') as CurrMonth,e.dtStart as dtStart,iif(isnull(b.gender),'Both',b.gender) as empgender,switch(c.Gender='Both',b.gender,true,c.Gender) as leavegender,iif(isnull(c.is_encash),'No',c.is_encash) as encashallowed,iif(ISNULL(c.MaxAlwdMonthly),0,c.MaxAlwdMonthly) AS MaxAlwdMonthly,iif(ISNULL(c.MaxContinue),0,c.MaxContinue) AS MaxContAlwd,iif(isnull(c.BackupEmp_Req),'No',c.BackupEmp_Req) as BackupEmp_Req,iif(isnull(c.DocReqDay),0,c.DocReqDay) as DocReqDay,iif(isnull(c.CompEmp_Alwd),'No',c.CompEmp_Alwd) as CompEmp_Alwd,iif(isnull(c.IsTlAllocate),'No',c.IsTlAllocate) as IsTlAllocate,iif(isnull(c.MaxEnCash),0,c.MaxEnCash) as MaxEncashInMonth,iif(isnull(c.MaxEnCash_InYear),0,c.MaxEnCash_InYear) as MaxEncash_InYear,iif(Isnull(c.bal_aftr_encash),0,c.bal_aftr_encash) as bal_afterencash,iif(ISNULL(c.ReqDays_InCmny),0,c.ReqDays_InCmny) as ReqDays_InCmny,iif(isnull(c.LapseInMonth),0,c.LapseInMonth) as LapseInMonth,iif(ISNULL(c.JoinDate),'1900-01-01',c.JoinDate) as LeavJoin,iif(isnull(b.left_date),'1900-01-01',b.left_date) as DOL,iif(ISNULL(c.LeftDate),'1900-01-01',c.LeftDate) as LeftDate into " & Tmp_EmpLeaveTable & " FROM (((((emp_leave a inner join " & Tmp_EmpTable & " em on (a.employee_id=em.emp_id )) inner join employees b on (a.employee_id=b.employee_id)) INNER JOIN leavegroup_master c ON (a.leave_group=c.id AND a.leave_id=c.leave_id and a.for_year=c.start_month)) inner join " & Tmp_EmpTable & " d on (a.employee_id=d.emp_id)) inner join " & TmpLeaveTableForDateDiff & " e on (e.employee_id=a.employee_id )) where cdate(a.for_year) between e.dtStart AND e.dtEnd and (c.Gender=b.gender or c.Gender='Both')"

                sqlCommand1.ExecuteNonQuery()

                ' Adds the summed days as Taken, using 0 for leave types never used. app_dojX is
                ' the joining date pushed forward by the probation months when the rule credits
                ' only after probation, so a 6-month probation moves it six months later. AppDoL
                ' steps the leaving date back one month when its day of month is earlier than the
                ' rule's LeftDate day.
                sqlCommand1.CommandText = "select a.*,iif(isnull(b.taken),0,b.taken) as Taken,switch(a.after_probation='Yes' and a.doj>'1900-01-01',DATEADD('m',a.emp_probation,a.doj),true,doj) as app_dojX,switch(DOL>'1900-01-01' and day(a.DOL)<day(a.LeftDate),dateadd('m',-1,DOL),true,a.DOL) as AppDoL into " & TmpTableForJoin & " from (" & Tmp_EmpLeaveTable & " a left outer join " & Tmp_TakenTable & " b on (a.employee_id=b.employee_id and a.leave_id=b.leave_id))"

                sqlCommand1.ExecuteNonQuery()
                ' app_doj is the first of the month from which credit starts: the month of
                ' app_dojX, or the next month if app_dojX's day is later than the LeavJoin day.
                ' For example, joining on the 15th against a rule day of 1 starts credit the
                ' following month. CurrMonthNew stops counting at the first of the leaving month
                ' when the employee left before CurrMonth.
                sqlCommand1.CommandText = "select *,DateSerial(Year(switch(app_dojX>'1900-01-01' and DAY(app_dojX)>DAY(LeavJoin),DATEADD('m',1,app_dojX),true,app_dojX)),Month(switch(app_dojX>'1900-01-01' and DAY(app_dojX)>DAY(LeavJoin),DATEADD('m',1,app_dojX),true,app_dojX)),+1) as app_doj,switch(AppDoL>'1900-01-01' and AppDoL<CurrMonth,DateSerial(Year(AppDoL),Month(AppDoL),+1),true,CurrMonth) as CurrMonthNew into " & Tmp_EmpLeaveTableForOpening & " from " & TmpTableForJoin & ""

                sqlCommand1.ExecuteNonQuery()
                ' work_month counts credited months inclusively. It is 0 if credit starts after
                ' CurrMonthNew, counts from app_doj if credit starts inside the year, and
                ' otherwise counts from dtStart. Credit starting in month 4 with CurrMonthNew in
                ' month 6 gives datediff 2 plus 1, so 3 months.
                sqlCommand1.CommandText = "select *,(opening+previous_balance) as tot_opening,(Taken+already_availed) as tot_taken,switch(app_doj>CurrMonthNew,0,(app_doj>dtStart and app_doj<=CurrMonthNew),datediff('m',app_doj,CurrMonthNew)+1,true, datediff('m',dtStart,CurrMonthNew)+1) as work_month into " & Tmp_WorkingMonth & " from " & Tmp_EmpLeaveTableForOpening & " "
                sqlCommand1.ExecuteNonQuery()

                ' Auto-credited leave is balanced as Monthly_Credit times work_month plus
                ' previous_balance minus tot_taken, for example 1.5 × 3 + 2 − 1 = 5.5. Other leave
                ' uses opening plus previous balance minus taken. max_balance is Monthly_Credit
                ' times LapseInMonth, or 0, which means no cap.
                sqlCommand1.CommandText = "select *,switch(auto_credited='Yes',(((Monthly_Credit*work_month)+previous_balance)-tot_taken),true,(tot_opening-tot_taken)) as current_balance1,switch(LapseInMonth>0,(Monthly_Credit*LapseInMonth),true,0) as max_balance into " & TmpTableOpening_1 & " from " & Tmp_WorkingMonth & ""
                sqlCommand1.ExecuteNonQuery()

                'For Enchased
                sqlCommand1.CommandText = "select a.emp_id,a.leave_group,a.leave_id,a.for_year,sum(a.encash_days) as EncashDay into " & TmpTableForLeaveEncash & " from ((leave_encash_entry a inner join " & Tmp_EmpTable & " b on (a.emp_id=b.emp_id)) inner join " & TmpLeaveTableForDateDiff & " c on (a.emp_id=c.employee_id and cdate(a.for_year) between cdate(c.dtStart) and cdate(c.dtEnd))) group by a.emp_id,a.leave_group,a.leave_id,a.for_year"
                sqlCommand1.ExecuteNonQuery()
                ' The left join keeps balances that have no encashment and subtracts 0 from them.
                ' Rows are matched on employee and leave id only.
                sqlCommand1.CommandText = "select a.*,iif(isnull(b.EncashDay),0,b.EncashDay) as EncashDay,(a.current_balance1-iif(isnull(b.EncashDay),0,b.EncashDay)) as current_balance2 into " & TmpTableOpening_2 & " from " & TmpTableOpening_1 & " a left join " & TmpTableForLeaveEncash & " b on a.employee_id=b.emp_id and a.leave_id=b.leave_id"
                sqlCommand1.ExecuteNonQuery()

                ' Caps the balance at max_balance only when a cap exists. For example, a credit of
                ' 1.5 and a lapse of 6 give a cap of 9, so a balance of 11 is reported as 9. Lower
                ' or negative balances pass through unchanged.
                sqlCommand1.CommandText = "select *,switch(max_balance>0 and current_balance2>max_balance,max_balance,true,current_balance2) as current_balance into " & TmpTableOpening & " from " & TmpTableOpening_2 & ""
                sqlCommand1.ExecuteNonQuery()
                ' Adds employee, branch, department, designation and company names plus the leave
                ' type's display name; an employee missing any of these lookups is dropped by the
                ' inner joins. Numeric employee codes are left-padded with zeros to 49 characters
                ' so text order matches numeric order, so 7 sorts before 12. Other codes sort as
                ' trimmed text.
                sqlCommand1.CommandText = "select d.Employee_Code as [Employee Code],d.employee_fname+' '+iif(isnull(d.employee_lname),'',d.employee_lname) as [Employee Name],f.name as [Branch],g.name as [Department],h.name as [Designation], d.machine_no as [Machine No],i.company_nm as [Company Name],a.employee_id,(a.for_year) as [year],a.leave_id,a.current_balance as taken,a.taken as balance,b.disp_name,iif(isnumeric(trim(d.employee_code))=True, right(String(49,'0') + d.Employee_Code,49),trim(d.employee_code)) as row_num from (((((( " & TmpTableOpening & " a inner join emp_common_master b on (a.leave_id=b.id and b.tag_type='leavetype')) inner join employees d on (a.employee_id=d.employee_id)) inner join branch_master f on (d.branch_id=f.id)) inner join emp_common_master g on (d.department_id=g.id and g.tag_type='department')) inner join emp_common_master h on (d.designation_id=h.id and h.tag_type='designation')) inner join company_detail i on (d.comp_id=i.id)) order by iif(isnumeric(trim(d.employee_code))=True, right(String(49,'0') + d.Employee_Code,49),trim(d.employee_code))"
                Call InitializeDataAdapter(sqlCommand1, "ACCESS")
                AccessDataAdapter.Fill(dscol, "Emp_Leave")
                ' The transaction is rolled back even on success, so nothing this call wrote is
                ' committed and the results survive only in dscol.
                trans.Rollback()
                Return dscol
            Catch ex As OleDbException
                If trans IsNot Nothing Then trans.Rollback()
            End Try
        End Using
        Return dscol
    End Function
    ''' <summary>
    ''' Returns table Daily_Attendance with one row per attendance day of the listed employees
    ''' between dt_Start and dt_End, carrying in and out punch images and temperatures. strRepType
    ''' and strDbType are not read.
    ''' </summary>
    Public Function uspGetEmpTempReport(ByVal connectionString As String, ByVal Emp_TableNm As String, ByVal dt_Start As Date, ByVal dt_End As Date, Optional strRepType As String = "", Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim dscol As New DataSet
        Using sqlConnection1 As New OleDbConnection(connectionString)
            Dim sqlCommand1 As New OleDbCommand
            Dim trans As OleDbTransaction = Nothing
            Dim Tmp_EmpTable, TmpEmployee, TmpFinalAtt, TmpPunchTable As String
            Tmp_EmpTable = Create_RandomTableName() & "_Emp"
            TmpEmployee = Create_RandomTableName() & "_Employee"
            TmpFinalAtt = Create_RandomTableName() & "_TempFinalAtt"
            TmpPunchTable = Create_RandomTableName() & "_TempTranPunchRec"
            Try
                sqlConnection1.Open()
                trans = sqlConnection1.BeginTransaction()
                sqlCommand1.Connection = sqlConnection1
                sqlCommand1.Transaction = trans

                ' OleDb binds parameters by position, not by name, so each query here must mention
                ' @dtFrom before @dtTill, as both do.
                sqlCommand1.Parameters.Add("@dtFrom", OleDb.OleDbType.Date, 16).Value = dt_Start
                sqlCommand1.Parameters.Add("@dtTill", OleDb.OleDbType.Date, 16).Value = dt_End

                sqlCommand1.CommandText = " select * into " & Tmp_EmpTable & " from " & Emp_TableNm & ""
                sqlCommand1.ExecuteNonQuery()

                ' Produces one row per selected employee with display names. RowNum pads numeric
                ' codes to 49 characters with zeros for ordering, as in the leave report. Inner
                ' joins drop employees whose company, branch, department or designation is
                ' missing.
                sqlCommand1.CommandText = "select b.emp_id as EmpId,a.employee_code as EmpCode,a.card_no as EmpCardNo,a.employee_fname+' '+iif(isnull(a.employee_lname),'',a.employee_lname) as EmpName,c.company_nm as Company,d.name as Location,e.name as Department,f.name as Designation,iif(isnumeric(a.employee_code)=True, right(String(49,'0') & a.employee_code,49),a.employee_code) AS RowNum into " & TmpEmployee & " from (((((employees a inner join " & Tmp_EmpTable & " b on a.employee_id=b.Emp_Id) inner join company_detail c on a.comp_id=c.id) inner join branch_master d on a.branch_id=d.id) inner join emp_common_master e on (a.department_id=e.id and e.tag_type='DEPARTMENT')) inner join emp_common_master f on (a.designation_id=f.id and f.tag_type='DESIGNATION'));"
                sqlCommand1.ExecuteNonQuery()

                ' Copies only the punches inside the date range, including image and temperature,
                ' for the final joins to match against.
                sqlCommand1.CommandText = "select a.Emp_id,a.Card_Number,a.Att_PunchRecDate,a.Dev_Id,a.Punch_Tag,a.Punch_Img,a.Temperature into " & TmpPunchTable & " from (tran_deviceattrec a inner join " & Tmp_EmpTable & "  b on (a.emp_id=b.Emp_Id and a.att_punchrecdate between @dtFrom and @dtTill));"
                sqlCommand1.ExecuteNonQuery()

                ' WorkStatus is built from the day-status display name. Switch takes the first
                ' true case, giving a 'P/' or 'A/' prefix or 'P/A' depending on work_id,
                ' day_status and whether tot_min is above zero. It gives the plain name when no
                ' case matches.
                sqlCommand1.CommandText = "select a.Att_month,a.Emp_id,a.Card_Number,a.In_Time,a.Out_Time,a.Tot_Min,a.shift_id,d.disp_name as ShiftName,a.work_id,Switch((a.work_id in (1001,1002,1003) and a.tot_min>0) , 'P/'+iif(isnull(c.disp_name),'',c.disp_name), (a.work_id in (1004,1005) and a.day_status<>'Full Day') ,'P/A' , (a.work_id not in  (1001,1002,1003,1004,1005) and a.day_status<>'Full Day' and a.tot_min>0) , 'P/'+iif(isnull(c.disp_name),'',c.disp_name) , (a.work_id not in (1001,1002,1003,1004,1005) and  a.day_status<>'Full Day' and a.tot_min=0) , 'A/'+iif(isnull(c.disp_name),'',c.disp_name) ,True, iif(isnull(c.disp_name),'',c.disp_name)) as WorkStatus into " & TmpFinalAtt & " from (((finalday_attendance a inner join " & Tmp_EmpTable & " b on (a.emp_id=b.Emp_Id and cdate(a.Att_month) between cdate(@dtFrom) and cdate(@dtTill) )) inner join emp_common_master c on (a.work_id=c.id and c.tag_type='DAYSTATUS'))  inner join shift_master d on (a.shift_id=d.id))"
                sqlCommand1.ExecuteNonQuery()

                ' Each attendance row picks up the punch whose timestamp equals In_Time and the
                ' punch equal to Out_Time for the same employee and card. A missing punch gives an
                ' empty binary image and a 0.00 temperature. DispDate is the day formatted
                ' dd/MM/yyyy.
                sqlCommand1.CommandText = "select a.Att_month as AttDate,format(a.Att_Month,'dd/MM/yyyy') as DispDate,e.EmpId,e.EmpCode,e.EmpCardNo,e.EmpName,a.In_Time as InTime,iif(isnull(b.Punch_Img),0x,b.Punch_Img) as InImage,iif(isnull(b.Temperature),0.00,b.Temperature) as InTemperature,a.Out_Time as OutTime,iif(isnull(c.Punch_Img),0x,c.Punch_Img) as OutImage,iif(isnull(c.Temperature),0.00,c.Temperature) as OutTemperature,a.ShiftName,a.WorkStatus,e.Company,e.Location,e.Department,e.Designation,e.RowNum from (((" & TmpFinalAtt & "  a inner join " & TmpEmployee & "  e on a.Emp_id=e.EmpId) left join " & TmpPunchTable & " b on (a.Emp_id=b.Emp_id and a.Card_Number=b.Card_Number and a.In_Time=b.Att_PunchRecDate)) left join " & TmpPunchTable & " c on (a.Emp_id=c.Emp_id and a.Card_Number=c.Card_Number and a.Out_Time=c.Att_PunchRecDate))"
                Call InitializeDataAdapter(sqlCommand1, "ACCESS")
                AccessDataAdapter.Fill(dscol, "Daily_Attendance")
                ' Rolled back as in the leave report, so no write made here is committed.
                trans.Rollback()
                Return dscol
            Catch ex As OleDbException
                If trans IsNot Nothing Then trans.Rollback()
            End Try
        End Using
        Return dscol
    End Function
    ''' <summary>
    ''' Appends punch records from the staging table strTableName to Tran_DeviceAttRec, skipping any
    ''' whose employee, punch time and device already exist, then drops the staging table. Returns
    ''' True after the commit.
    ''' </summary>
    Public Function InsertAttendanceWithTemperature(ByVal connectionString As String, ByVal strTableName As String, Optional ByVal strDbType As String = "ACCESS") As Boolean
        Using sqlConnection1 As New OleDbConnection(connectionString)
            Dim sqlCommand1 As New OleDbCommand
            sqlCommand1.Connection = sqlConnection1
            Dim trans As OleDbTransaction = Nothing
            Dim strTmpTakenTable As String
            Try
                sqlConnection1.Open()
                trans = sqlConnection1.BeginTransaction()
                sqlCommand1.Connection = sqlConnection1
                sqlCommand1.Transaction = trans
                strTmpTakenTable = Create_RandomTableName()
                ' Drops any leftover table that already has the generated name, because SELECT
                ' INTO fails if its target exists.
                If TableExist(strTmpTakenTable, sqlConnection1) Then
                    sqlCommand1.CommandText = "DROP TABLE " & strTmpTakenTable & ""
                    sqlCommand1.ExecuteNonQuery()
                End If
                ' Builds one text key per existing record by concatenating emp_id, punch time and
                ' device id.
                sqlCommand1.CommandText = "select (cstr(emp_id)+cstr(Att_PunchRecDate)+cstr(Dev_Id)) as AttRecord into " & strTmpTakenTable & " from Tran_DeviceAttRec"
                sqlCommand1.ExecuteNonQuery()
                ' Inserts the staged rows whose key is not already present. Because of select *,
                ' the staging table's columns must line up with Tran_DeviceAttRec. Rows repeated
                ' within the staging table are not checked against each other.
                sqlCommand1.CommandText = "insert into Tran_DeviceAttRec select * from " & strTableName & " where cstr(emp_id)+cstr(Att_PunchRecDate)+cstr(Dev_Id) not in (select * from " & strTmpTakenTable & ");"
                sqlCommand1.ExecuteNonQuery()
                sqlCommand1.CommandText = "drop table " & strTmpTakenTable & ""
                sqlCommand1.ExecuteNonQuery()
                sqlCommand1.CommandText = "drop table " & strTableName & ""
                sqlCommand1.ExecuteNonQuery()
                ' The commit comes only after both drops, so the insert and the drops take effect
                ' together.
                trans.Commit()
                Return True
            Catch ex As Exception
                ' On any exception the insert is rolled back, the staging table name is passed to
                ' Drop_Table, and the function ends without a Return, yielding False.
                If trans IsNot Nothing Then trans.Rollback()
                Drop_Table(strConstring, strTableName)
            End Try
        End Using
    End Function
End Module
