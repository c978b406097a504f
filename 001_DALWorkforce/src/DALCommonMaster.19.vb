' Builds the Oracle query or stored-procedure command that fetches master or detail rows for one
' id, choosing the statement by the class-level strMasterTag. Each branch sets the shared SQL text
' and, for stored procedures, opens a command and binds an integer id plus an output RefCursor.
' After the branch, a common tail opens the command again and binds :Master_Id and
' :Dt_Applicable_Month for the tags whose text uses those placeholders. Nothing is executed here;
' the caller is expected to run SQL with the prepared parameters.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client

Partial Public Class DalCommonMaster
    Inherits DALBase

    ''' <summary>
    ''' Prepares SQL and parameters only and returns nothing. If strMasterTag matches no tag, SQL
    ''' keeps its previous text, but the tail still opens a command and binds :Master_Id.
    ''' Dt_Applicable_Month left at Nothing is 01/01/0001 until the tail replaces it with
    ''' 01/01/1900.
    ''' </summary>
    Private Sub GetMasterById_Oracle(ByVal Master_Id As Integer, Optional ByVal Dt_Applicable_Month As Date = Nothing, Optional ByVal strDbType As String = "SQL")
        Try

            ' Every tag test upper-cases strMasterTag, so tag matching ignores case. A Nothing tag
            ' makes ToUpper throw, and the Catch below rewraps that exception.
            If strMasterTag.ToUpper = "EMPMST" Then
                SQL = "Select * from employees where employee_id=:Master_Id"
            ElseIf strMasterTag.ToUpper = "SHIFTGROUPDTL" Then
                ' The 1900 default is applied only after this branch. An omitted date is still
                ' 01/01/0001 here, so the month-filtered branch runs and matches month 1 of year
                ' 1.
                If Dt_Applicable_Month.Date = CDate("01/01/1900") Then
                    ' The left join keeps every shift. chk is 1 only when a grp_master_assign row
                    ' links the shift to group Master_Id under this tag, which gives a checklist
                    ' of assigned and unassigned shifts.
                    SQL = "select distinct case " &
                      " when NVL(master_id,0)=0 then 0 " &
                      " else 1 end as chk," &
                      " id,NVL(grp_id,0) as grp_id,name,a.disp_name," &
                      "to_char(shift_start,'HH24:mi') as start_time,to_char(shift_end,'HH24:mi') as end_time " &
                      " from shift_master a left outer join  grp_master_assign b " &
                      " on a.id=b.master_id and b.grp_id=" & Master_Id.ToString & " and  upper(b.tag_type)='" & strMasterTag.Trim.ToUpper & "' "
                Else
                    ' Same checklist, but a shift counts as assigned only for the applicable
                    ' month. Month and year are compared as separate parts of APPLICABLE_MONTH.
                    SQL = "select distinct case " &
                     " when NVL(master_id,0)=0 then 0 " &
                     " else 1 end as chk," &
                     " id,NVL(grp_id,0) as grp_id,name,a.disp_name," &
                     "to_char(shift_start,'HH24:mi') as start_time,to_char(shift_end,'HH24:mi') as end_time " &
                     " from shift_master a left outer join  grp_master_assign b " &
                     " on a.id=b.master_id and b.grp_id=" & Master_Id.ToString & " and  upper(b.tag_type)='" & strMasterTag.Trim.ToUpper & "' " &
                     "and  to_char(b.APPLICABLE_MONTH,'MM')=" & Dt_Applicable_Month.Month & " and " &
                     "to_char(b.APPLICABLE_MONTH,'YYYY')=" & Dt_Applicable_Month.Year & " "
                End If

            ElseIf strMasterTag.ToUpper = "SHIFTBREAK" Then
                SQL = "Select NVL(sno,0) as sno,NVL(shift_id,0) as shift_id,NVL(name,'') as name,start_time,end_time,NVL(total_minute,0) as total_minute,applicable_month from shiftbreak_dtl where shift_id=:Master_Id"

            ElseIf strMasterTag.ToUpper = "LEAVE_GROUP_ID" Then
                ' Lists every leave type from emp_common_master. Columns from leavegroup_master
                ' fall back to defaults, such as No, 0 and white/black colours, when the group has
                ' no row for that type.
                SQL = "select NVL(b.id,0) id, NVL(a.id,0) leave_id," &
                      "case when NVL(b.id,0)=0 then 0 else 1 end as chk, " &
                      "NVL(a.disp_name,'') leave_type,NVL(b.total_alwd,0) total_alwd,NVL(b.negative_alwd,'No') negative_alwd,NVL(b.carry_forward_alwd,'No') carry_forward_alwd, NVL(b.max_carry_forward,0) max_carry_forward, 'Choose' as back_color,'Choose' as fore_color, NVL(b.leave_back_color,'#FFFFFF') leave_back_color, NVL(b.leave_fore_color,'#000000') leave_fore_color from emp_common_master a left outer " &
                      "join leavegroup_master b on a.id=b.leave_id"

                ' These conditions sit in the join's ON clause rather than WHERE, so leave types
                ' outside the group still appear, with chk 0, instead of being dropped.
                SQL = SQL & " and b.id=:Master_id and b.start_month=:Dt_Applicable_Month "


                ' The WHERE is appended after the ON conditions, so it filters only the left-hand
                ' leave types.
                SQL = SQL & " where upper(a.tag_type)='LEAVETYPE' order by leave_id"

            ElseIf strMasterTag.ToUpper = "HOLIDAY_GROUP_ID" Then
                SQL = "select NVL(b.id,0) id, NVL(a.id,0) holiday_id, " &
                 "case when NVL(b.id,0)=0 then 0 else 1 end as chk, " &
                 "NVL(a.name,'') name,cast(a.holiday_date as date) as holiday_date,to_char(a.holiday_date,'Day') holiday_day, NVL(a.category,'') category from holiday_master a left outer " &
                 "join holidaygroup_master b on a.id=b.holiday_id"

                ' Lists every holiday in the year of Dt_Applicable_Month, with group members first
                ' (chk desc) and then by date. An omitted date gives year 1 at this point.
                SQL = SQL & " and b.id=:Master_id  where cast(to_char(a.holiday_date,'yyyy') as int)=" & Dt_Applicable_Month.Year & " ORDER BY chk desc,holiday_date asc"

            ElseIf strMasterTag.ToUpper = "CATEGORY_ID" Then
                ' Lists all category rules in display order. applied is 1 only where
                ' category_master_tra has a nonzero applied value for this category.
                SQL = "select distinct NVL(b.id,0) id,NVL(a.disp_pos,0) disp_pos, NVL(a.disp_pos,0) " &
                        "rule_id, case when NVL(b.applied,0)=0 then 0 else 1 end as applied, " &
                        "NVL(a.name,'') rule_name, NVL(b.time_value,0) time_value, NVL(b.deduct_value,'') deduct_value from category_rules a left outer join category_master_tra b on a.id=" &
                        "b.rule_id and b.id=:Master_id order by disp_pos"

            ElseIf strMasterTag.ToUpper = "WO_II" Then
                ' A stored weekday_no of 100 is shown as Last; any other value is shown as its
                ' number in text.
                SQL = "select case cast(weekday_no as varchar2(10))  when '100' then 'Last' else cast(weekday_no as varchar2(10))  end as week_no, NVL(day_status,'') as day_status " &
                        "from secondweeklyoff_tra  where category_id=:Master_id  and date_apply=:Dt_Applicable_Month"

            ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                ' The inner join limits the result to leave types that belong to leave group
                ' Master_Id.
                SQL = "SELECT a.disp_name as name,a.ID FROM emp_common_master a inner join leavegroup_master b on a.id=b.leave_id  WHERE upper(a.tag_type) = 'LEAVETYPE' and b.id=:Master_id"

            ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY_GROUP" Then
                ' Builds a one-year window from the first of the applicable month. A date in
                ' mid-April gives a start on the first of April and an end on the last day of
                ' March in the following year.
                Dim startDate As New Date(Dt_Applicable_Month.Year, Dt_Applicable_Month.Month, 1)
                Dim endDate As Date = CDate(startDate).AddYears(1).AddDays(-1)
                ' The procedure also receives intCurrent_User, a class value set outside this
                ' method. Its rows come back through the output cursor strCur.
                SQL = "sp_Leave_Detail_Sum"
                InitializeCommand(strDbType)
                AddParameter(":strdtStart", OracleDbType.Date, 16, CDate(startDate), ParameterDirection.Input)
                AddParameter(":strdtEnd", OracleDbType.Date, 16, CDate(endDate), ParameterDirection.Input)
                AddParameter(":intCurrent_User", OracleDbType.Int32, 32, intCurrent_User, ParameterDirection.Input)
                AddParameter(":Master_id", OracleDbType.Int32, 32, Master_Id, ParameterDirection.Input)
                AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)

            ElseIf strMasterTag.ToUpper = "EMP_LEAVE_DTL" Then


                ' This procedure takes only the id and returns its rows through strCur.
                SQL = "sp_Get_All_Leave_Summary"
                InitializeCommand(strDbType)
                AddParameter(":Master_id", OracleDbType.Int32, 32, Master_Id, ParameterDirection.Input)
                AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)

            ElseIf strMasterTag.ToUpper = "EMP_ONDUTY_DTL" Then
                ' Restricted to entries whose leave_id is 1006. Missing leave dates read as
                ' 01/01/1900, and LMonth/LYear come from leave_till for grouping by month.
                SQL = "select distinct a.id,NVL(b.disp_name,'') leave_type, " &
                    "NVL(a.leave_from,'01/01/1900') as leave_from, " &
                    "NVL(a.leave_till,'01/01/1900') as leave_till," &
                    "NVL(a.leave_status,'') leave_status,NVL(a.reason,'') as reason," &
                    "NVL(a.remarks,'')as remarks,NVL(c.name,'') as approval, " &
                    "to_char(a.leave_till,'MM') as LMonth,to_char(a.leave_till,'yyyy') as LYear, " &
                    "NVL(a.taken,0) taken,to_char(start_time,'dd/mm/yyyy HH24:mi') as start_time," &
                    "to_char(end_time,'dd/mm/yyyy HH24:mi') as end_time " &
                    "from emp_leave_entry a " &
                    "left outer join emp_common_master b on a.leave_id=b.id and b.id=1006 " &
                    "left outer join emp_common_master c on a.approval_id=c.id and upper(c.tag_type)='LEAVE_APPROVAL' " &
                    "where a.employee_id=:Master_Id and a.leave_id=1006"
            ElseIf strMasterTag.ToUpper = "EMP_LEAVE_TAKEN" Then

                ' The same shape as the previous query, but it takes every entry whose leave_id is
                ' not 1006, so the two tags split the same table into complementary sets.
                SQL = "select distinct a.id,NVL(b.disp_name,'') leave_type, " &
                    "NVL(a.leave_from,'01/01/1900') as leave_from, " &
                    "NVL(a.leave_till,'01/01/1900') as leave_till," &
                    "NVL(a.leave_status,'') leave_status,NVL(a.reason,'') as reason," &
                    "NVL(a.remarks,'')as remarks,NVL(c.name,'') as approval, " &
                    "To_char(NVL(a.leave_till,'01/01/1900'),'mm') as LMonth,To_char(NVL(a.leave_till,'01/01/1900'),'yyyy') as LYear, " &
                    "NVL(a.taken,0) taken,to_char(start_time,'dd/mm/yyyy HH24:mi') as start_time," &
                    "to_char(end_time,'dd/mm/yyyy HH24:mi') as end_time " &
                    "from emp_leave_entry a " &
                    "left outer join emp_common_master b on a.leave_id=b.id and upper(b.tag_type)='LEAVETYPE' " &
                    "left outer join emp_common_master c on a.approval_id=c.id and upper(c.tag_type)='LEAVE_APPROVAL' " &
                    "where a.employee_id=:Master_Id and a.leave_id<>1006"
            ElseIf strMasterTag.ToUpper = "LEAVE_TAKEN_YEAR" Then
                ' One row per year in which the employee has a leave ending, newest first.
                SQL = "select distinct cast(to_char(leave_till,'yyyy') as INT) as LYear " &
                    "from emp_leave_entry where employee_id=:Master_Id order by Lyear desc"
            ElseIf strMasterTag.ToUpper = "LEAVE_TAKEN_MONTH" Then
                ' Rows are sorted by month number first and then by year descending, so the order
                ' is not chronological across years.
                SQL = "select distinct cast(to_char(leave_till,'yyyy') as int) as LYear,cast(to_char(leave_till,'MM') as int) as LMonth, to_char(leave_till,'MONTH') as MName " &
                    "from emp_leave_entry where employee_id=:Master_Id order by LMonth,Lyear desc"

            ElseIf strMasterTag.ToUpper = "COMP_RULES" Then
                ' The left join keeps company rule rows that have no matching rule definition;
                ' their name is then null.
                SQL = "select a.applied as chk,a.rule_id as id,a.disp_pos,b.name,a.value " &
                    "from company_rules_tra a left outer join company_rules b on a.rule_id=b.id " &
                    "where comp_id=:Master_Id order by disp_pos"
            ElseIf strMasterTag.ToUpper = "SELECT_DEVICE" Then
                SQL = "select NVL(dev_name,'') dev_name, NVL(dev_code,'') dev_id from device_info where comp_id=:Master_Id "

            ElseIf strMasterTag.ToUpper = "FILL_EMP_LEAVE_ADD" Or strMasterTag.ToUpper = "FILL_EMP_LEAVE_MODIFY" Then
                ' Both tags share the same parameter list and differ only in the procedure they
                ' call.
                If strMasterTag.ToUpper = "FILL_EMP_LEAVE_ADD" Then
                    SQL = "SP_AssignLeave_Add"
                Else
                    SQL = "SP_AssignLeave_Modify"
                End If
                InitializeCommand(strDbType)
                AddParameter(":Master_id", OracleDbType.Int32, 32, Master_Id, ParameterDirection.Input)
                AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)
            ElseIf strMasterTag.ToUpper = "FILL_EMPALW" Then
                ' This query and the next read the same table, split by alw_nature: E here and D
                ' below.
                SQL = "select distinct month_date,employee_id,alw_id,alw_name,alw_nature,calc_type,alw_amount,alw_value " &
                    "from emp_allowance_tra where alw_nature='E' and employee_id=:Master_Id order by alw_id"
            ElseIf strMasterTag.ToUpper = "FILL_EMPDED" Then
                SQL = "select distinct month_date,employee_id,alw_id,alw_name,alw_nature,calc_type,alw_amount,alw_value " &
                    "from emp_allowance_tra where alw_nature='D' and employee_id=:Master_Id order by alw_id"
            ElseIf strMasterTag.ToUpper = "OT_OPTION" Then
                ' Returns only rule ids 101, 102 and 103 for this category. Null values read as 0.
                SQL = "select NVL(rule_id,0) as rule_id,NVL(applied,0) as applied from category_master_tra where rule_id in (101,102,103) and id=:Master_Id"
            ElseIf strMasterTag.ToUpper = "EMPJOINDATE" Then
                ' The join date is returned as text in dd-mm-yyyy form, not as a date value.
                SQL = "Select To_char(join_date,'dd-mm-yyyy') as GetDate from Employees where employee_id =:Master_Id"
            ElseIf strMasterTag.ToUpper = "ROSTERMASTERBYDATE" Then
                ' Today's date is built without zero padding and parsed by to_date. Only rosters
                ' ending today or later are listed.
                Dim strdate As String = (Date.Now.Day.ToString & "-" & Date.Now.Month.ToString & "-" & Date.Now.Year.ToString)
                SQL = "select distinct a.id,a.name,a.shift_grp_id,pattern_type," &
                 "'From : '||to_char(start_date,'dd/mm/yyyy')||' To :'|| to_char(end_date,'dd/mm/yyyy') fromtodate,b.applicable_date," &
                 "NVL(a.first_weekly_off,'') as first_weekly_off ," &
                 "NVL(a.second_weekly_off,'') as second_weekly_off,NVL(on_days,'') as on_days,NVL(days_status,'') as days_status " &
                 " from roster_master a inner join category_master_tra b on a.category_id=b.id " &
                 "inner join emp_common_master c on upper(c.tag_type)='SHIFTGROUP' and c.id=a.shift_grp_id " &
                 " where a.end_date >=to_date('" & strdate & "','dd/mm/yyyy') and a.shift_grp_id=:Master_Id"

            ElseIf strMasterTag.ToUpper = "ROSTER_SCHEDULE" Then
                ' The paired >= and <= tests on month and year reduce to equality, so only
                ' schedule rows in the same month and year as :Dt_Applicable_Month match.
                SQL = "select distinct b.name, a.roster_id,To_char(start_date,'DD/MM/YYYY') as start_date,To_char(b.end_date,'DD/MM/YYYY')  as end_date " &
                        "from emp_shift_schedule a inner join roster_master b on b.id=a.roster_id and a.employee_id=:Master_Id and  to_char(month_date,'MM')>=to_char(:Dt_Applicable_Month,'MM') " &
                        "and to_char(month_date,'MM')<=to_char(:Dt_Applicable_Month,'MM') and to_char(month_date,'YYYY')>=to_char(:Dt_Applicable_Month,'YYYY') " &
                        "and to_char(month_date,'YYYY')<=To_char(:Dt_Applicable_Month,'YYYY')"
            ElseIf strMasterTag.ToUpper = "AUTOSHIFT" Then
                ' Returns only rule ids 104, 105 and 106, with applied turned into Yes or No text.
                SQL = "select NVL(rule_id,0) as rule_id,case when NVL(applied,0)=1 then 'Yes' else 'No' end as " &
                    "applied,NVL(time_value,0) as time_value " &
                    "from category_master_tra " &
                    "where rule_id in (104,105,106) and id=:Master_Id order by rule_id"
            ElseIf strMasterTag.ToUpper = "LEAVEGROUP_RULE" Then
                ' Rules with no leave type get the placeholder ---Select--- in the leave_type
                ' column.
                SQL = "select a.rule_id,NVL(a.applied,0) applied,a.leave_group,a.applicable_date,NVL(a.leave_id,0)leave_id,a.rule_name,NVL(b.disp_name,'---Select---') leave_type " &
                    " from leavegroup_master_rules a left outer join emp_common_master b on a.leave_id=b.id and upper(b.tag_type)='LEAVETYPE'  " &
                    "where a.leave_group=:Master_Id and a.applicable_date=:Dt_Applicable_Month  order by rule_id"
            ElseIf strMasterTag.ToUpper = "GETEMPIDFROMUSERMASTER" Then
                SQL = "select emp_id from login_info where id=:Master_Id"
            ElseIf strMasterTag.ToUpper = "APPROVER" Then
                SQL = "select * from tbl_team where App_id=:Master_Id and upper(User_Type)='U'"
            ElseIf strMasterTag.ToUpper = "REPORT_TEMPLATE_TRA" Then
                SQL = "select * from tbl_ReportTemplateTransaction where template_id =:Master_Id"
            ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then


                ' This procedure takes only the leave group id and returns its rows through
                ' strCur.
                SQL = "SP_EmpForLeaveGroup"
                InitializeCommand(strDbType)
                AddParameter(":Master_id", OracleDbType.Int32, 32, Master_Id, ParameterDirection.Input)
                AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)
            End If

            ' The default is applied before the date is bound, so the tags below receive
            ' 01/01/1900 rather than 01/01/0001 when no date is given.
            If Dt_Applicable_Month = Nothing Then
                Dt_Applicable_Month = CDate("01/01/1900")
            End If
            InitializeCommand(strDbType)


            ' These are exactly the stored-procedure tags, which already bound :Master_id in their
            ' own branch. The empty Then skips the general binding for them.
            If strMasterTag.ToUpper = "EMP_LEAVE_DTL" Or
                strMasterTag.ToUpper = "LEAVE_ENTRY_GROUP" Or
                 strMasterTag.ToUpper = "FILL_EMP_LEAVE_ADD" Or
                 strMasterTag.ToUpper = "FILL_EMP_LEAVE_MODIFY" Or
                 strMasterTag.ToUpper = "LEAVEGROUP" Then
            Else
                ' Every plain-text query, and any unmatched tag, gets the id bound here as a
                ' 32-bit integer.
                AddParameter(":Master_Id", OracleDbType.Int32, 32, Master_Id, ParameterDirection.Input)
            End If

            ' These are the tags whose text contains :Dt_Applicable_Month. A single parameter is
            ' added even where the text uses the placeholder more than once.
            If strMasterTag.ToUpper = "WO_II" Or strMasterTag.ToUpper = "ROSTER_SCHEDULE" Or
               strMasterTag.ToUpper = "LEAVEGROUP_RULE" Or
               strMasterTag.ToUpper = "LEAVE_GROUP_ID" Then
                AddParameter(":Dt_Applicable_Month", OracleDbType.Date, 16, Dt_Applicable_Month, ParameterDirection.Input)
            End If


        Catch ex As Exception
            ' The new exception carries ex's message and ex's own inner exception, not ex itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
