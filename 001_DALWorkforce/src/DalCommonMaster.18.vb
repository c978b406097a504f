' Builds the SQL text and OleDb parameters for loading one master or detail record set from an
' Access database. The record set is chosen by the shared strMasterTag field. A single private
' method picks a query by comparing the upper-cased tag against a fixed list and writes the text
' into the shared SQL field. Some branches embed values straight into the text, and others
' reference @Master_Id and @Dt_Applicable_Month. The method then calls InitializeCommand and adds
' those parameters, so strMasterTag must be set before the call. Nothing here runs the query; SQL
' and the added parameters are left in place.
Partial Public Class DalCommonMaster
    Inherits DALBase

    ''' <summary>
    ''' Master_Id is the key of whatever the tag selects: an employee, group, category, company,
    ''' user or template, depending on the branch. Dt_Applicable_Month is read only by some
    ''' branches. strDbType goes unchanged to InitializeCommand. Tags are compared after ToUpper, so
    ''' matching ignores case. If no branch matches, SQL keeps whatever value it already had, and
    ''' the parameters are still added.
    ''' </summary>
    Private Sub GetMasterById_Access(ByVal Master_Id As Integer, Optional ByVal Dt_Applicable_Month As Date = Nothing, Optional ByVal strDbType As String = "ACCESS")
        Try
            If strMasterTag.ToUpper = "EMPMST" Then 'employee master
                ' @Master_Id is bound from Master_Id further down, after InitializeCommand runs.
                SQL = "Select * from employees where employee_id=@Master_Id"
            ElseIf strMasterTag.ToUpper = "SHIFTGROUPDTL" Then 'Shift Group Master
                ' 1900-01-01 means "no month". In that case the join ignores the month, and
                ' otherwise the join is limited to assignments in the month and year of
                ' Dt_Applicable_Month. The literal string is converted implicitly to a Date for
                ' the comparison.
                If Dt_Applicable_Month.Date = "01/01/1900" Then
                    ' The LEFT JOIN keeps every shift in shift_master. chk is 1 when the shift has
                    ' an assignment row for this group and tag, and 0 otherwise, so the result can
                    ' drive a checked list. Master_Id and the tag are written into the text, not
                    ' bound as parameters.
                    SQL = "SELECT      distinct   iif(isnull(b.master_id), 0, 1) AS chk, a.id, iif(isnull(b.grp_id), 0, b.grp_id) AS grp_id,trim(a.name) as name,trim(a.disp_name) as disp_name , format(a.shift_start, 'short time') AS start_time, format(a.shift_end, 'short time') AS end_time FROM            (shift_master a LEFT   JOIN grp_master_assign b ON(a.id = b.master_id AND b.grp_id = " + Master_Id.ToString + " AND b.tag_type = '" + strMasterTag + "'))"
                Else
                    ' Same query with the month filter added. For a Dt_Applicable_Month in March,
                    ' the join also requires month(b.APPLICABLE_MONTH)=3 and the matching year.
                    ' Assignments from other months therefore count as unassigned (chk 0).
                    SQL = "SELECT      distinct   iif(isnull(b.master_id), 0, 1) AS chk, a.id, iif(isnull(b.grp_id), 0, b.grp_id) AS grp_id,trim(a.name) as name, trim(a.disp_name) as disp_name, format(a.shift_start, 'short time') AS start_time, format(a.shift_end, 'short time') AS end_time FROM            (shift_master a LEFT   JOIN grp_master_assign b ON(a.id = b.master_id AND b.grp_id = " + Master_Id.ToString + " AND b.tag_type = '" + strMasterTag + "' and  month(b.APPLICABLE_MONTH)=" & Dt_Applicable_Month.Month & " and year(b.APPLICABLE_MONTH)=" & Dt_Applicable_Month.Year & "))"
                End If
            ElseIf strMasterTag.ToUpper = "SHIFTBREAK" Then 'Shift Break Master
                ' Null columns are mapped to 0 or an empty string so the caller never reads DBNull
                ' from these fields. start_time, end_time and applicable_month are returned as
                ' stored.
                SQL = "select iif(isnull(sno),0,sno) as sno , iif(isnull(shift_id),0,shift_id) as shift_id,iif(isnull(name),'',trim(name)) as name,start_time,end_time,iif(isnull(total_minute),0,total_minute) as total_minute,applicable_month from shiftbreak_dtl where shift_id =@Master_Id"
            ElseIf strMasterTag.ToUpper = "LEAVE_GROUP_ID" Then 'Leave Group Id
                ' The switch gives rows with leave_id 1010 the sort key 9999, and every other row
                ' keeps its own id. For example, ids 1001, 1010 and 1003 give keys 1001, 9999 and
                ' 1003, so the rows come out as 1001, 1003, 1010.
                SQL = "select b.disp_name as leave_type,a.* from leavegroup_master a inner join emp_common_master b on (a.leave_id=b.id and a.id=@Master_id and start_month=@Dt_Applicable_Month and b.tag_type='LEAVETYPE') order by switch(a.leave_id=1010,9999,true,a.leave_id)"
            ElseIf strMasterTag.ToUpper = "HOLIDAY_GROUP_ID" Then 'Holiday Group Id
                ' All holidays in the year of Dt_Applicable_Month are listed, whether or not they
                ' are in the group. chk and id come from the LEFT JOIN to the group. The order
                ' puts assigned holidays (chk 1) first, then sorts by date.
                SQL = "select iif(isnull(b.id),0,b.id) as id,iif( isnull(a.id),0,a.id) as holiday_id, iif( isnull(b.id),0,1) as chk, iif(isnull(a.name),'',trim(a.name)) as name,iif(isnull(a.holiday_date),'01/01/1900',a.holiday_date) as holiday_date,format(a.holiday_date,'dddd') as holiday_day,iif( isnull(a.category),'',a.category) as category from holiday_master a left  join holidaygroup_master b on (a.id=b.holiday_id and b.id=@Master_id) where year(a.holiday_date)=" & Dt_Applicable_Month.Year & " order by iif(isnull(b.id),0,1) desc,a.holiday_date asc"
            ElseIf strMasterTag.ToUpper = "CATEGORY_ID" Then
                ' Every rule in category_rules is returned. The LEFT JOIN supplies this category's
                ' applied flag, time value and deduct value, with defaults of 0 or an empty string
                ' when the category has no row for a rule. disp_pos is returned twice, the second
                ' time aliased as rule_id.
                SQL = "select distinct iif(isnull(b.id),0,b.id) as id,iif(isnull(a.disp_pos),0,a.disp_pos) as disp_pos, iif(isnull(a.disp_pos),0,a.disp_pos) as rule_id, iif( isnull(b.applied),0,b.applied) as applied, iif(isnull(a.name),'',trim(a.name)) as rule_name, iif(isnull(b.time_value),0,b.time_value) as time_value, iif(isnull(b.deduct_value),'',trim(b.deduct_value)) as  deduct_value from category_rules a left  join category_master_tra b on (a.id=b.rule_id and b.id=@Master_id) order by iif(isnull(a.disp_pos),0,a.disp_pos)"
            ElseIf strMasterTag.ToUpper = "WO_II" Then
                ' weekday_no 100 is shown as the text 'Last', null as 0, and any other value as
                ' itself. For example, 2 stays 2 and 100 becomes 'Last'. The comparison is done on
                ' str() of both sides.
                SQL = "select iif( str( iif(isnull(weekday_no),0,weekday_no) )=str('100'),'Last',iif(isnull(weekday_no),0,weekday_no)) as week_no,iif(isnull(day_status),'',day_status) as day_status  from secondweeklyoff_tra where category_id=@Master_id and date_apply=@Dt_Applicable_Month"
            ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                ' Lists the leave types linked to the leave group Master_Id, with display name and
                ' id, filtered to tag_type Leavetype.
                SQL = "SELECT a.disp_name as [name],a.ID  as ID FROM emp_common_master a inner join leavegroup_master b on (a.id=b.leave_id  )WHERE a.tag_type = 'Leavetype' and b.id=@Master_id"
            ElseIf strMasterTag.ToUpper = "EMP_LEAVE_DTL" Then
                Dim FY_Start As String = String.Empty, FY_End As String = String.Empty
                ' The range comes from the current system year, not from Dt_Applicable_Month, so
                ' the same call gives different results in different years.
                GetFirstandLastDateofYear(DateTime.Now.Year, FY_Start, FY_End, "SQL")
                ' Runs a stored procedure with the two boundary strings quoted into the text, and
                ' Master_Id passed as its third argument through the @Master_id parameter.
                SQL = "exec sp_Get_All_Leave_Summary '" + FY_Start + "','" + FY_End + "', @Master_id"
            ElseIf strMasterTag.ToUpper = "EMP_ONDUTY_DTL" Then
                ' Returns only entries with leave_id 1006. Every nullable column is replaced by
                ' '', 0 or the 1900-01-01 placeholder. LMonth and LYear are derived from
                ' leave_till, so an entry with no end date is grouped under 1900.
                SQL = "select distinct a.id,iif(isnull(b.disp_name),'',trim(b.disp_name)) as  leave_type, iif(isnull(a.leave_from),'01/01/1900',a.leave_from ) as leave_from, iif(isnull(a.leave_till),'01/01/1900',a.leave_till) as leave_till,iif(isnull(a.leave_status),'',trim(a.leave_status)) as leave_status,iif(isnull(a.reason),'',trim(a.reason)) as reason,iif(isnull(a.remarks),'',trim(a.remarks))as remarks,iif(isnull(c.name),'',trim(c.name)) as approval, format(iif(isnull(a.leave_till),'01/01/1900',a.leave_till),'mm') as LMonth,format(iif(isnull(a.leave_till),'01/01/1900',a.leave_till),'yyyy') as LYear, iif(isnull(a.taken),0,a.taken) as taken,iif(isnull(a.start_time),'01/01/1900',a.start_time) as start_time,iif(isnull(a.end_time),'01/01/1900',a.end_time) as end_time from ((emp_leave_entry a left  join emp_common_master b on (a.leave_id=b.id and b.id=1006 )) left  join emp_common_master c on (a.approval_id=c.id and c.tag_type='leave_approval')) where a.employee_id=@Master_Id and a.leave_id=1006"
            ElseIf strMasterTag.ToUpper = "EMP_LEAVE_TAKEN" Then
                ' This is the complement of the previous branch: it returns all entries except
                ' leave_id 1006. The leave type name comes from the leavetype master rather than a
                ' fixed id.
                SQL = "select distinct a.id,iif(isnull(b.disp_name),'',trim(b.disp_name)) as leave_type, iif(isnull(a.leave_from),'01/01/1900',a.leave_from) as leave_from, iif(isnull(a.leave_till),'01/01/1900',a.leave_till) as leave_till,iif(isnull(a.leave_status),'',a.leave_status) as leave_status,iif(isnull(a.reason),'',trim(a.reason)) as reason,iif(isnull(a.remarks),'',trim(a.remarks))as remarks,iif(isnull(c.name),'',trim(c.name)) as approval, format(iif(isnull(a.leave_till),'01/01/1900',a.leave_till),'mm' ) as LMonth,format(iif(isnull(a.leave_till),'01/01/1900',a.leave_till),'yyyy' ) as LYear, iif(isnull(a.taken),0,a.taken) as  taken from ((emp_leave_entry a left outer join emp_common_master b on (a.leave_id=b.id and b.tag_type='leavetype')) left outer join emp_common_master c on (a.approval_id=c.id and c.tag_type='leave_approval')) where a.employee_id=@Master_Id and a.leave_id<>1006"
            ElseIf strMasterTag.ToUpper = "LEAVE_TAKEN_YEAR" Then
                ' Returns one row per distinct leave year, newest first. Entries with no
                ' leave_till show up as year 1900.
                SQL = "select distinct format(iif(isnull(leave_till),'01/01/1900',leave_till),'yyyy') as LYear from emp_leave_entry where employee_id=@Master_Id  order by format(iif(isnull(leave_till),'01/01/1900',leave_till),'yyyy') desc"
            ElseIf strMasterTag.ToUpper = "LEAVE_TAKEN_MONTH" Then
                ' Sorts by year ascending and, within each year, by month descending. MName gives
                ' the full month name for display.
                SQL = "select distinct Year(iif(isnull(leave_till),'01/01/1900',leave_till)) as LYear, month(iif(isnull(leave_till),'01/01/1900',leave_till)) as LMonth, Format(iif(isnull(leave_till),'01/01/1900',leave_till),'mmmm') as MName from emp_leave_entry where employee_id=@Master_Id  order by Year(iif(isnull(leave_till),'01/01/1900',leave_till)) , month(iif(isnull(leave_till),'01/01/1900',leave_till)) desc"
            ElseIf strMasterTag.ToUpper = "COMP_RULES" Then
                ' Returns this company's rule settings with the rule name from company_rules,
                ' ordered by the stored display position.
                SQL = "select a.applied as chk,a.rule_id as id,a.disp_pos,b.name,a.value_data as [value] from company_rules_tra a left  join company_rules b on a.rule_id=b.id where comp_id=@Master_Id order by a.disp_pos"
            ElseIf strMasterTag.ToUpper = "SELECT_DEVICE" Then
                ' The UNION adds an 'All' row with dev_id 0 ahead of the real devices. UNION
                ' removes duplicates, so only one 'All' row appears even though the first SELECT
                ' yields one per device_info row. That SELECT has no comp_id filter, so 'All'
                ' appears whenever device_info has any row at all, and never when it is empty.
                SQL = "select  'All' as dev_name, 0 as dev_id from device_info  UNION select iif( isnull(dev_name),'',trim(dev_name)) as dev_name, iif(isnull(dev_id),0,dev_id) as dev_id from device_info where comp_id=@Master_Id "
            ElseIf strMasterTag.ToUpper = "FILL_EMPALW" Then
                ' Returns earnings rows (nature 'E'). The subquery takes the latest month_date
                ' across the whole table, not just this employee's rows, so an employee with no
                ' rows in that month gets an empty result.
                SQL = "select distinct a.month_date,a.employee_id,a.alw_id,trim(a.alw_name) as alw_name ,trim(a.alw_nature) as alw_nature,trim(a.calc_type) as calc_type,alw_amount,alw_value from emp_allowance_tra a where trim(a.alw_nature)='E' and a.employee_id=@Master_Id and a.month_date=(select max(month_date) from emp_allowance_tra)"
            ElseIf strMasterTag.ToUpper = "FILL_EMPDED" Then
                ' Returns deduction rows (nature 'D'), also limited to the table-wide latest
                ' month. Unlike the earnings query, the columns are not trimmed.
                SQL = "select distinct month_date,employee_id,alw_id,alw_name,alw_nature,calc_type,alw_amount,alw_value from emp_allowance_tra where alw_nature='D' and employee_id=@Master_Id and month_date=(select max(month_date) from emp_allowance_tra)"
            ElseIf strMasterTag.ToUpper = "OT_OPTION" Then
                ' Reads the applied flag of rules 101, 102 and 103 for category Master_Id, with
                ' nulls returned as 0.
                SQL = "select iif(isnull(rule_id),0,rule_id) as rule_id,iif(isnull(applied),0,applied) as applied from category_master_tra where rule_id in (101,102,103) and id=@Master_Id"
            ElseIf strMasterTag.ToUpper = "EMPJOINDATE" Then
                ' Returns the join date as text in Access's short date format, which follows the
                ' machine's regional settings.
                SQL = "select  format(join_date,'short date') as GetDate from Employees where employee_id =@Master_Id"
            ElseIf strMasterTag.ToUpper = "ROSTERMASTERBYDATE" Then
                ' The date string is not zero-padded: a day of 5 in month 3 gives "-3-5" after the
                ' year. Access's cdate parses this form below.
                Dim DateStr As String = DateTime.Now.Year.ToString + "-" + DateTime.Now.Month.ToString + "-" + DateTime.Now.Day.ToString
                ' Keeps only rosters whose end_date is today or later for shift group Master_Id.
                ' The inner join to emp_common_master drops rosters whose shift group is not a
                ' 'shiftgroup' entry.
                SQL = "select distinct (a.id) as id ,trim(a.name) as name,a.shift_grp_id as shift_grp_id ,trim(a.pattern_type) as pattern_type ,'From :  '+format(a.start_date,'short date')+' To :'+ format(a.end_date,'short date') as fromtodate,b.applicable_date as  applicable,iif(isnull(a.first_weekly_off),'',a.first_weekly_off) as first_weekly_off ,iif(isnull (a.second_weekly_off),'',a.second_weekly_off) as second_weekly_off,iif(isnull(a.on_days),'',a.on_days) as on_days,iif (isnull(a.days_status),'',a.days_status) as days_status from ((roster_master a inner join category_master_tra b on a.category_id=b.id ) inner join emp_common_master c on (c.tag_type='shiftgroup' and c.id=a.shift_grp_id )) where cdate(a.end_date) >=cdate('" + DateStr + "')  and a.shift_grp_id=@Master_Id"
            ElseIf strMasterTag.ToUpper = "ROSTER_SCHEDULE" Then
                ' Each month and each year is bounded by the same value from both sides, so the
                ' pair of conditions amounts to equality. The result is the rosters scheduled for
                ' this employee in exactly the month and year of Dt_Applicable_Month.
                SQL = "select distinct b.name as name, a.roster_id as roster_id ,format(b.start_date,'short date') as start_date,format(b.end_date,'short date') as end_date from emp_shift_schedule a inner join roster_master b on (b.id=a.roster_id and a.employee_id=@Master_id and  month(a.month_date) >=month(@Dt_Applicable_Month) and month(month_date)<=month(@Dt_Applicable_Month) and year(month_date)>=year(@Dt_Applicable_Month) and year(month_date)<=year(@Dt_Applicable_Month))"
            ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then
                ' chk is always 1 because every returned row is an existing permission. Null ids
                ' become '' and null tags become 0.
                SQL = "select 1 as chk,iif( isnull(userid),'',userid)  as userid, iif(isnull(master_id),'',master_id) as  id, iif(isnull(master_tag),0,master_tag) as tag from user_app_permission where userid=@Master_Id"
            ElseIf strMasterTag.ToUpper = "AUTOSHIFT" Then
                ' Reads rules 104, 105 and 106 for category Master_Id, turning the applied flag
                ' into 'Yes' when it equals 1 and 'No' otherwise.
                SQL = "select iif(isnull(rule_id),0,rule_id) as rule_id ,iif(applied=1,'Yes','No') as applied,iif(isnull(time_value),0,time_value) as time_value from category_master_tra where rule_id in (104,105,106) and id=@Master_Id"
            ElseIf strMasterTag.ToUpper = "APPROVER" Then
                ' Returns the team rows whose App_id is Master_Id and whose User_Type is 'U'.
                SQL = "select * from tbl_team where App_id=@Master_Id and User_Type='U'"
            ElseIf strMasterTag.ToUpper = "FIELDTYPE" Then
                ' Rows tagged 'ALL' are returned in addition to those matching the given tag.
                SQL = "select fieldname from tbl_TemplateField_Master where tagtype=@MasterName or tagtype='ALL'"
            ElseIf strMasterTag.ToUpper = "SMSCONFIQ" Then
                ' Returns other records with the same name, skipping the record whose id is
                ' Master_Id, so an edited record is not matched against itself.
                SQL = "select * from tbl_SmsSetup where name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "SMSCONFIQSNAME" Then
                ' Same check as above, made against short_name instead of name.
                SQL = "select * from tbl_SmsSetup where short_name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "TEMPLATE" Then
                ' Same name check for tbl_EmailSetup rows, excluding the row with id Master_Id.
                SQL = "select * from tbl_EmailSetup where name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "TEMPLATESNAME" Then
                ' Short-name variant of the template check.
                SQL = "select * from tbl_EmailSetup where short_name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                ' Same name check against tbl_sms_api.
                SQL = "Select * from tbl_sms_api where name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "SMSAPISHORT" Then
                ' Short-name variant for tbl_sms_api.
                SQL = "Select * from tbl_sms_api where short_name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "GETEMPIDFROMUSERMASTER" Then
                ' Maps a login_info id to its emp_id.
                SQL = "select emp_id from login_info where id=@Master_Id"
            ElseIf strMasterTag.ToUpper = "REPORT_TEMPLATE_TRA" Then
                ' Returns the field list of one report template, with names trimmed.
                SQL = "select sno,template_id,trim(fieldname) as fieldname,trim(display_name) as display_name  from tbl_ReportTemplateTransaction where template_id =@Master_Id"
            ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then
                ' Lists employees whose left_date is the 1900-01-01 placeholder and who have no
                ' emp_leave rows. row_num pads numeric codes with zeros to 49 characters so text
                ' order matches number order: codes "25" and "100" would sort "100" first as plain
                ' text, but padded they sort 25 then 100. Non-numeric codes stay trimmed and sort
                ' as text.
                SQL = "select distinct  1 as chk,a.employee_id,a.employee_code,clng(a.card_no) as  card_no, Trim(Trim(a.employee_fname)  & ' ' & iif(isnull(Trim(a.employee_lname)),'',Trim(a.employee_lname))) as Employee_Name,Trim(b.name) as  [Branch],Trim(c.name) as  [Department], Trim(d.name) as  [Designation], Trim(f.name) as  [Category],Format(a.join_date,'dd-MM-yyyy')  as join_date, trim(a.gender) as [Gender], clng(iif(isnull(is_active),0,is_active)) as is_active,a.comp_id,a.branch_id,a.department_id,a.designation_id,a.category_id,a.leave_group,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code)) as row_num  from ((((employees a inner join branch_master b on a.branch_id=b.id) inner join emp_common_master c on (a.department_id=c.id and c.tag_type='department')) inner join emp_common_master d on (a.designation_id=d.id and d.tag_type='designation')) inner join category_master_tra f on a.category_id=f.id) inner join leavegroup_master g on a.leave_group=g.id where cdate(left_date)=cdate('1900-01-01') and a.employee_id not in (select distinct employee_id from emp_leave) order by iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code))"
            ElseIf strMasterTag.ToUpper = "LEAVEGROUP_RULE" Then
                ' Returns the rules of leave group Master_Id for the exact applicable date. When
                ' no leave type is linked, the LEFT JOIN yields the '-Select- ' placeholder. Rows
                ' are ordered by rule_id.
                SQL = "select a.rule_id,iif(isnull(a.applied),0,a.applied) as applied,a.leave_group,a.applicable_date,iif(isnull(a.leave_id),0,a.leave_id) as leave_id,iif(isnull(a.time_value),0,a.time_value) as time_value,trim(a.rule_name) as rule_name,iif(isnull(b.disp_name),'-Select- ',trim(b.disp_name)) as leave_type,iif(isnull(a.leave_value),0,a.leave_value) as leave_value from leavegroup_master_rules a left  join emp_common_master b on (a.leave_id=b.id and b.tag_type='leavetype') where (a.leave_group=@Master_Id and a.applicable_date=@Dt_Applicable_Month)  order by a.rule_id"
            ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY_GROUP" Then
                ' The range starts on the first day of Dt_Applicable_Month's month, whatever its
                ' day part.
                Dim start_date As DateTime = New DateTime(Dt_Applicable_Month.Year, Dt_Applicable_Month.Month, 1)
                ' One year later minus one day. A start on the 1st of April gives an end on the
                ' 31st of March of the following year.
                Dim End_date As DateTime = start_date.AddYears(1).AddDays(-1)
                Dim fromDateString As String = String.Empty, tillDateSTring As String = String.Empty
                With start_date
                    ' Built as year-month-day without zero-padding, for example "-4-1" after the
                    ' year for the 1st of April.
                    fromDateString = .Year.ToString + "-" + .Month.ToString + "-" + (.Day.ToString)
                End With
                With End_date
                    tillDateSTring = .Year.ToString + "-" + .Month.ToString + "-" + .Day.ToString
                End With

                ' Both boundaries are quoted into the text, and Master_Id goes in through the
                ' @Master_Id parameter.
                SQL = "exec sp_Leave_Detail_Sum '" + fromDateString + "','" + tillDateSTring + "',@Master_Id"
            ElseIf strMasterTag.ToUpper = "CALC_MONTH_FOR_ATTEN" Then
                ' Returns every calc_month row flagged as the attendance calculation month, with
                ' no use of Master_Id.
                SQL = "select * from calc_month where isCalcMonth=True"
            ElseIf strMasterTag.ToUpper = "CALC_SALARY_FOR_ATTEN" Then
                ' Same query, filtered on the salary flag instead.
                SQL = "select * from calc_month where isCalcSalary=True"
            ElseIf strMasterTag.ToUpper = "COUNTGROUPYEAR" Then
                ' TotYear counts the start_month rows of leave group Master_Id. DISTINCTROW does
                ' not change a single-row aggregate.
                SQL = "Select distinctrow count(start_month) as TotYear from leavegroup_master where id=@Master_Id"
            ElseIf strMasterTag.ToUpper = "COMPOFF_COMBO" Then
                ' The first column is a display label such as "Mar/" followed by the year.
                ' applicable_date1 keeps the raw date for the caller, and the newest dates come
                ' first.
                SQL = "select distinct format(applicable_date,'mmm')&'/'&cstr(year(applicable_date)) as applicable_date,applicable_date as applicable_date1 from compoff_rules_tra where leavegroup_id=@Master_Id and Group_ApplicableMonth=@Dt_Applicable_Month order by applicable_date desc"
            ElseIf strMasterTag.ToUpper = "FILL_SELECTED_COMPOFF_RULES" Or strMasterTag.ToUpper = "COMP_OFF" Then
                ' The LEFT JOIN keeps every rule in compoff_rules. chk is 1 only when the group's
                ' stored row has applied true, so rules without a row show unchecked with
                ' rule_Value 0. MaxDate repeats Dt_Applicable_Month as a yyyy-MM-dd literal.
                ' disp_pos falls back to rule_id.
                SQL = "select switch(b.applied=true,1,true,0) as chk,a.rule_id,b.applied,a.rule_Name,iif(isnull(b.rule_Value),0,b.rule_Value) as rule_Value,cdate('" + Dt_Applicable_Month.ToString("yyyy-MM-dd") + "') as MaxDate,iif(isnull(b.disp_pos),a.rule_id,b.disp_pos) as disp_pos from compoff_rules a left join compoff_rules_tra b on (a.rule_id=b.rule_id and b.leavegroup_id=@Master_Id and cdate(b.applicable_date)=cdate(@Dt_Applicable_Month) )"
            ElseIf strMasterTag.ToUpper = "FINALDAY_CALC_MONTH" Then
                ' calc_month is one month after the latest att_month and min_month is one month
                ' before the earliest. On an empty table both are null.
                SQL = "select dateadd('m',1,max(cdate(att_month)))  as calc_month,dateadd('m',-1,min(cdate(att_month)))  as min_month from Calc_Month"
            ElseIf strMasterTag.ToUpper = "LEAVEGROUP_PREVIOUS" Then
                ' The two one-row aggregates are cross-joined, so exactly one row comes back. A
                ' group with no emp_leave rows gets MaxAppliedYear as 1900-01-01 instead of null.
                SQL = "select a.MaxGroupYear,iif(isnull(b.MaxAppliedYear),cdate('1900-01-01'),b.MaxAppliedYear) as MaxAppliedYear from (select max(start_month) as MaxGroupYear from leavegroup_master where id=@Master_Id) a,(select max(for_year) as MaxAppliedYear from emp_leave where leave_group=@Master_Id ) b"
            ElseIf strMasterTag.ToUpper = "LEAVEGROUP_NEW" Then
                ' Dt_Applicable_Month is turned into text with the current culture and parsed back
                ' by cdate, and Master_Id is written into the text. The extra NOT IN keeps
                ' employees whose group still has a leave type they have no emp_leave row for in
                ' that year.
                SQL = "select distinct 1 as chk,a.employee_id,a.employee_code,a.card_no, a.employee_fname + ' ' +iif(isnull(a.employee_lname),'',a.employee_lname) as Employee_Name,b.name as [Branch],c.name as [Department],d.name as [Designation],f.name as [Category],format(a.join_date,'dd/mm/yyyy') as join_date,a.gender as [Gender],iif(isnull(is_active),0,is_active) as is_active,a.comp_id,a.branch_id,a.department_id,a.designation_id,a.category_id,a.leave_group,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  as Row_Num from ((((((employees a inner join branch_master b on (a.branch_id=b.id)) inner join emp_common_master c on (a.department_id=c.id and c.tag_type='department')) inner join emp_common_master d on (a.designation_id=d.id and d.tag_type='designation')) inner join category_master_tra f on (a.category_id=f.id)) inner join emp_leave e on (e.employee_id=a.employee_id)) inner join leavegroup_master g on (a.leave_group=g.id)) where a.left_date=cdate('1900-01-01') and a.leave_group=" + Master_Id.ToString + " and g.start_month=cdate('" & Dt_Applicable_Month & "') and e.for_year=cdate('" & Dt_Applicable_Month & "') and g.leave_id not in (select leave_id from emp_leave where leave_group=" + Master_Id.ToString + " and employee_id=a.employee_id and for_year=cdate('" & Dt_Applicable_Month & "')) order by iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))"
            ElseIf strMasterTag.ToUpper = "LEAVEGROUP_OVERRIDE" Then
                ' Same employee list as the previous branch without the NOT IN filter, so it
                ' returns every active employee in the group who has emp_leave rows for that year.
                SQL = "select distinct 1 as chk,a.employee_id,a.employee_code,a.card_no, a.employee_fname + ' ' +iif(isnull(a.employee_lname),'',a.employee_lname) as Employee_Name,b.name as [Branch],c.name as [Department],d.name as [Designation],f.name as [Category],format(a.join_date,'dd/mm/yyyy') as join_date,a.gender as [Gender],iif(isnull(is_active),0,is_active) as is_active,a.comp_id,a.branch_id,a.department_id,a.designation_id,a.category_id,a.leave_group,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  as Row_Num from ((((((employees a inner join branch_master b on (a.branch_id=b.id)) inner join emp_common_master c on (a.department_id=c.id and c.tag_type='department')) inner join emp_common_master d on (a.designation_id=d.id and d.tag_type='designation')) inner join category_master_tra f on (a.category_id=f.id)) inner join emp_leave e on (e.employee_id=a.employee_id)) inner join leavegroup_master g on (a.leave_group=g.id)) where a.left_date=cdate('1900-01-01') and a.leave_group=" + Master_Id.ToString + " and g.start_month=cdate('" & Dt_Applicable_Month & "') and e.for_year=cdate('" & Dt_Applicable_Month & "') order by iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))"
            ElseIf strMasterTag.ToUpper = "CHECK_ISCALC_MONTH" Then
                ' Null IsCalcSalary is returned as False, so callers get a boolean in every row.
                SQL = "select id,att_month,IsCalcMonth ,iif(ISNULL(IsCalcSalary),False,IsCalcSalary) as IsCalcSalary from Calc_Month where IsCalcMonth=True"
            ElseIf strMasterTag.ToUpper = "EMP_COMPOFFLEAVE_TAKEN" Then
                ' The approver name falls back from the leave_approval master, to the employee's
                ' first name, to the login name. The inner join keeps only entries with an
                ' emp_compoffdays row tagged 'ATT', and entries with is_approved 'P' are excluded.
                SQL = "select distinct a.id,iif(isnull(b.disp_name),'',b.disp_name) as leave_type,iif(isnull(a.leave_id),0,a.leave_id) as leave_id,iif(isnull(a.leave_from),'1900-01-01',a.leave_from) as leave_from,iif(isnull(a.leave_till),'1900-01-01',a.leave_till) as leave_till,iif(isnull(a.leave_status),'',a.leave_status) as leave_status,iif(isnull(a.reason),'',a.reason) as reason,iif(isnull(a.remarks),'',a.remarks)as remarks,iif(isnull(c.name),iif(isnull(d.employee_fname),e.login_name,d.employee_fname),c.name) as approval, month(iif(isnull(a.leave_till),'1900-01-01',a.leave_till)) as LMonth,Year(iif(isnull(a.leave_till),'1900-01-01',a.leave_till)) as LYear,  iif(isnull(a.taken),0,a.taken) as taken,iif(isnull(a.approval_id),0,a.approval_id) as approval_id, iif(isnull(a.start_time),'1900-01-01 00:00',a.start_time) as start_time,iif(isnull(a.end_time),'1900-01-01 00:00',a.end_time) as end_time,iif(isnull(a.Tran_id),0,a.Tran_id) as Tran_id,g.employee_fname+' '+iif(isnull(g.employee_lname),'',g.employee_lname)  as Backup_emp,format(f.Att_Month,'dd-mm-yyyy') as Att_Month from ((((((emp_leave_entry a left outer join emp_common_master b on (a.leave_id=b.id and b.tag_type='leavetype')) left outer join emp_common_master c on (a.approval_id=c.id and c.tag_type='leave_approval')) left join employees d on (d.employee_id=a.approval_id)) left outer join login_info e on (e.id=a.approval_id)) inner join emp_compoffdays f on (a.employee_id=f.emp_id  and a.Tran_id=f.Tran_id and f.agnst_tag='ATT'))  left join employees g  on (a.backup_emp=g.employee_id)) where a.employee_id=" + Master_Id.ToString + " and a.leave_id=1010 and is_approved<>'P'"
            ElseIf strMasterTag.ToUpper = "EMP_COMPOFFLEAVE_OT" Then
                ' Identical to the previous branch except that the compoff day must be tagged
                ' 'OT'.
                SQL = "select distinct a.id,iif(isnull(b.disp_name),'',b.disp_name) as leave_type,iif(isnull(a.leave_id),0,a.leave_id) as leave_id,iif(isnull(a.leave_from),'1900-01-01',a.leave_from) as leave_from,iif(isnull(a.leave_till),'1900-01-01',a.leave_till) as leave_till,iif(isnull(a.leave_status),'',a.leave_status) as leave_status,iif(isnull(a.reason),'',a.reason) as reason,iif(isnull(a.remarks),'',a.remarks)as remarks,iif(isnull(c.name),iif(isnull(d.employee_fname),e.login_name,d.employee_fname),c.name) as approval, month(iif(isnull(a.leave_till),'1900-01-01',a.leave_till)) as LMonth,Year(iif(isnull(a.leave_till),'1900-01-01',a.leave_till)) as LYear,  iif(isnull(a.taken),0,a.taken) as taken,iif(isnull(a.approval_id),0,a.approval_id) as approval_id, iif(isnull(a.start_time),'1900-01-01 00:00',a.start_time) as start_time,iif(isnull(a.end_time),'1900-01-01 00:00',a.end_time) as end_time,iif(isnull(a.Tran_id),0,a.Tran_id) as Tran_id,g.employee_fname+' '+iif(isnull(g.employee_lname),'',g.employee_lname)  as Backup_emp,format(f.Att_Month,'dd-mm-yyyy') as Att_Month from ((((((emp_leave_entry a left outer join emp_common_master b on (a.leave_id=b.id and b.tag_type='leavetype')) left outer join emp_common_master c on (a.approval_id=c.id and c.tag_type='leave_approval')) left join employees d on (d.employee_id=a.approval_id)) left outer join login_info e on (e.id=a.approval_id)) inner join emp_compoffdays f on (a.employee_id=f.emp_id  and a.Tran_id=f.Tran_id and f.agnst_tag='OT'))  left join employees g  on (a.backup_emp=g.employee_id)) where a.employee_id=" + Master_Id.ToString + " and a.leave_id=1010 and is_approved<>'P'"
            ElseIf strMasterTag.ToUpper = "REQDAYS_INCMNY" Then
                ' The inner iif treats null day counts as 0. The outer iif returns 0 when the
                ' employee has no rows, because SUM over no rows is null.
                SQL = "Select iif(isnull(sum(iif(isnull(a.tot_att_days),0,a.tot_att_days))),0,sum(iif(isnull(a.tot_att_days),0,a.tot_att_days)))  AS   working_days   from emp_working_tra a where  a.employee_id=@Master_Id "
            End If

            ' This runs after SQL has been built, so it changes only the value bound to
            ' @Dt_Applicable_Month below, not any date already written into the text.
            If Dt_Applicable_Month = Nothing Then Dt_Applicable_Month = "01/01/1900"
            ' Called only once SQL has been assigned by the branch above. The parameters are added
            ' after it.
            InitializeCommand(strDbType)

            ' @Master_Id is added first, matching the query texts, which all refer to it before
            ' @Dt_Applicable_Month.
            AddParameter("@Master_Id", Data.OleDb.OleDbType.Integer, 32, Master_Id)
            ' Only the listed tags get the date parameter. Every other tag either does not
            ' reference it or writes its date straight into the text.
            If strMasterTag.ToUpper = "WO_II" Or strMasterTag.ToUpper = "ROSTER_SCHEDULE" Or strMasterTag.ToUpper = "LEAVE_GROUP_ID" Or _
             strMasterTag.ToUpper = "LEAVEGROUP_RULE" Or strMasterTag.ToUpper = "EMP_ADJUSTMENT_PROCESS" Or strMasterTag.ToUpper = "COMP_OFF" Or strMasterTag.ToUpper = "LEAVEGROUP_NEW" Or strMasterTag.ToUpper = "LEAVEGROUP_OVERRIDE" Or _
             strMasterTag.ToUpper = "LEAVEGROUP_REMOVE" Or strMasterTag.ToUpper = "COMPOFF_COMBO" Or strMasterTag.ToUpper = "FILL_SELECTED_COMPOFF_RULES" Or strMasterTag.ToUpper = "GET_EMP_ID" Then
                ' The bound value is the normalised date, so a caller that passed Nothing sends
                ' 1900-01-01.
                AddParameter("@Dt_Applicable_Month", Data.OleDb.OleDbType.Date, 16, Dt_Applicable_Month)
            End If
        Catch ex As Exception
            ' Callers see a plain Exception carrying the message and the inner exception of the
            ' caught one. The caught exception's own type and stack trace are not kept.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
