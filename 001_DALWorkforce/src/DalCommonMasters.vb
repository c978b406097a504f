' Builds and runs lookup queries for a single id across many master and transaction tables. The
' kind of lookup is chosen by the instance field strMasterTag, not by a parameter. For SQL Server,
' GetMasterById picks one statement text per tag and binds @Master_Id. For a fixed set of tags it
' also binds @Dt_Applicable_Month and @intOptId1, then passes an empty DataSet to FillDataSet. For
' Access, seven tags return at once from dedicated helper methods and the rest go through
' GetMasterById_Access. Any other database type goes through GetMasterById_Oracle, and both of
' those fall through to the same FillDataSet call.
Imports System.Data
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client

Partial Public Class DalCommonMaster
    Inherits DALBase

    ''' <summary>
    ''' The caller must set strMasterTag before calling, because every branch reads it and this
    ''' method never assigns it. Dt_Applicable_Month defaults to Nothing, which is Date.MinValue.
    ''' intOptId1 is bound only for FILL_EMP_LEAVE_ADD and GET_EMP_ID, and the Access path also
    ''' passes it to SP_AssignLeave_Add. strConstring and intCurrent_User are read from instance
    ''' state.
    ''' </summary>
    Public Function GetMasterById(ByVal Master_Id As Integer, Optional ByVal Dt_Applicable_Month As Date = Nothing, Optional ByVal strDbType As String = "SQL", Optional ByVal intOptId1 As Integer = 0) As DataSet
        Try
            ' The DataSet starts empty and is filled only at the end. The Access paths that return
            ' early hand back their own results instead.
            Dim ds As New DataSet
            ' Only this test trims the type, so " sql " still takes the SQL Server path. The
            ' Access test further down does not trim.
            If strDbType.Trim.ToUpper = "SQL" Then
                ' Tags are compared upper-cased, so callers may pass any letter case.
                ' REIMBURSE_FILL_GRID below is the one tag matched exactly as given. If no tag
                ' matches, SQL is not assigned here and keeps its earlier value.
                If strMasterTag.ToUpper = "EMPMST" Then
                    SQL = "Select * from employees where employee_id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "SHIFTGROUPDTL" Then
                    ' The month-free form is used when the caller passes 1 Jan 1900. Any other
                    ' value adds a month and year match on APPLICABLE_MONTH.
                    If Dt_Applicable_Month.Date = "01/01/1900" Then
                        ' The left join lists every shift_master row. chk is 1 only when
                        ' grp_master_assign links that shift to group Master_Id for this same tag.
                        ' Master_Id and the tag are pasted into the text, not bound.
                        SQL = "select distinct case " & _
                                " when isnull(master_id,0)=0 then 0 " & _
                                " else 1 end as chk, id,isnull(grp_id,0) as grp_id,name,a.disp_name,convert(char(5),shift_start,108) as start_time,convert(char(5),shift_end,108) as end_time " & _
                                " from shift_master a left outer join " & _
                                " grp_master_assign b " & _
                                " on a.id=b.master_id and b.grp_id=" & Master_Id.ToString & " and " & _
                                " b.tag_type='" & strMasterTag & "'"
                    Else
                        ' The month and year tests sit inside the join condition rather than in a
                        ' WHERE clause. Shifts with no assignment for that month therefore still
                        ' appear, with chk 0 and grp_id 0.
                        SQL = "select distinct case " & _
                                " when isnull(master_id,0)=0 then 0 " & _
                                " else 1 end as chk, id,isnull(grp_id,0) as grp_id,name,a.disp_name,convert(char(5),shift_start,108) as start_time,convert(char(5),shift_end,108) as end_time " & _
                                " from shift_master a left outer join " & _
                                " grp_master_assign b " & _
                                " on a.id=b.master_id and b.grp_id=" & Master_Id.ToString & " and " & _
                                " b.tag_type='" & strMasterTag & "' " & _
                                " and  month(b.APPLICABLE_MONTH)=" & CStr(Dt_Applicable_Month.Month) & _
                                " and year(b.APPLICABLE_MONTH)=" & CStr(Dt_Applicable_Month.Year) & _
                                ""
                    End If
                ElseIf strMasterTag.ToUpper = "SHIFTBREAK" Then
                    SQL = "Select isnull(sno,0) as sno,isnull(shift_id,0) as shift_id,isnull(name,'') as name,start_time,end_time,isnull(total_minute,0) as total_minute,applicable_month " & _
                        "from shiftbreak_dtl where shift_id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "LEAVE_GROUP_ID" Then
                    ' start_month must equal the bound date exactly, so the caller has to pass the
                    ' group's start month as stored. The ORDER BY gives rows with leave_id 1010
                    ' the key 99 and all others NULL. SQL Server sorts NULL first in ascending
                    ' order, so the 1010 row comes last.
                    SQL = "select b.disp_name as leave_type,a.* " & _
                        "from leavegroup_master a inner join emp_common_master b " & _
                        "on a.leave_id=b.id and a.id=@Master_id and start_month=@Dt_Applicable_Month and b.tag_type='LEAVETYPE' order by case when a.leave_id='1010' Then 99 end"
                ElseIf strMasterTag.ToUpper = "HOLIDAY_GROUP_ID" Then
                    ' Every holiday in the year of Dt_Applicable_Month is listed, whether or not
                    ' it is in the group. chk is 1 for those linked to group Master_Id. Sorting by
                    ' chk descending puts group members first, each part in date order.
                    SQL = "select isnull(b.id,0) id, isnull(a.id,0) holiday_id, case when isnull(b.id,0)=0 then 0 else 1 end as chk, " & _
                        "isnull(a.name,'') name,isnull(a.date,'01/01/1900') holiday_date,datename(dw,a.date) holiday_day, isnull(a.category,'') category " & _
                        "from holiday_master a left outer join holidaygroup_master b " & _
                        "on a.id=b.holiday_id and b.id=@Master_id where year(a.date)=" & Dt_Applicable_Month.Year & " order by chk desc,a.date asc"
                ElseIf strMasterTag.ToUpper = "CATEGORY_ID" Then
                    ' disp_pos is returned twice, once as disp_pos and once as rule_id. The left
                    ' join keeps every category rule, and a rule with no transaction row for this
                    ' id reads as applied 0 with zero or empty values.
                    SQL = "select distinct isnull(b.id,0) id,isnull(a.disp_pos,0) disp_pos, isnull(a.disp_pos,0) rule_id, case when isnull(b.applied,0)=0 then 0 else 1 end as applied, " & _
                        "isnull(a.name,'') rule_name, isnull(b.time_value,0) time_value, isnull(b.deduct_value,'') deduct_value " & _
                        "from category_rules a left outer join category_master_tra b " & _
                        "on a.id=b.rule_id and b.id=@Master_id order by disp_pos"
                ElseIf strMasterTag.ToUpper = "WO_II" Then
                    ' A stored weekday_no of 100 is shown as the text Last. Other numbers are
                    ' shown as their digits, and NULL becomes 0.
                    SQL = "select case cast(isnull(weekday_no,0) as varchar) when '100' then 'Last' else cast(isnull(weekday_no,0) as varchar) end as week_no, isnull(day_status,'') day_status" & _
                            " from secondweeklyoff_tra " & _
                            " where category_id=@Master_id and date_apply=@Dt_Applicable_Month"
                ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                    SQL = "SELECT a.disp_name as [name],a.ID FROM emp_common_master a " & _
                        "inner join leavegroup_master b " & _
                        "on a.id=b.leave_id  " & _
                        "WHERE a.tag_type = 'Leavetype' and b.id=@Master_id"
                ElseIf strMasterTag.ToUpper = "EMP_LEAVE_DTL" Then
                    SQL = "exec sp_Get_All_Leave_Summary  @Master_id"
                ElseIf strMasterTag.ToUpper = "EMP_ONDUTY_DTL" Then
                    ' This branch and EMP_LEAVE_TAKEN below split emp_leave_entry rows on leave_id
                    ' 1006. This one returns only rows with 1006, and the other returns every
                    ' other leave_id. Missing dates are replaced by 1 Jan 1900, so LMonth and
                    ' LYear read 1 and 1900 for such rows.
                    SQL = "select distinct a.id,isnull(b.disp_name,'') leave_type, isnull(a.leave_from,'01/01/1900') as leave_from, " & _
                        "isnull(a.leave_till,'01/01/1900') as leave_till,isnull(a.leave_status,'') leave_status,isnull(a.reason,'') as reason,isnull(a.remarks,'')as remarks,isnull(c.name,'') as approval, " & _
                        "month(isnull(a.leave_till,'01/01/1900')) as LMonth,Year(isnull(a.leave_till,'01/01/1900')) as LYear, " & _
                        "isnull(a.taken,0) taken,isnull(a.start_time,'01/01/1900 00:00') start_time,isnull(a.end_time,'01/01/1900 00:00') end_time,isnull(a.tran_id,0) tran_id " & _
                        "from emp_leave_entry a left outer join emp_common_master b on a.leave_id=b.id and b.id=1006 " & _
                        "left outer join emp_common_master c on a.approval_id=c.id and c.tag_type='leave_approval' " & _
                        "where a.employee_id=@Master_Id and a.leave_id=1006"
                ElseIf strMasterTag.ToUpper = "EMP_LEAVE_TAKEN" Then
                    ' backupemp_name joins first and last name. If the backup employee is not
                    ' found, employee_fname is NULL and the whole expression becomes NULL, because
                    ' only the last name is wrapped in isnull.
                    SQL = "select distinct a.id,isnull(b.disp_name,'') leave_type, isnull(a.leave_from,'01/01/1900') as leave_from, " & _
                        "isnull(a.leave_till,'01/01/1900') as leave_till,isnull(a.leave_status,'') leave_status,isnull(a.reason,'') as reason,isnull(a.remarks,'')as remarks,isnull(c.name,'') as approval, " & _
                        "month(isnull(a.leave_till,'01/01/1900')) as LMonth,Year(isnull(a.leave_till,'01/01/1900')) as LYear, " & _
                        "isnull(a.taken,0) taken,isnull(a.start_time,'01/01/1900 00:00') start_time,isnull(a.end_time,'01/01/1900 00:00') end_time," & _
                        "d.employee_fname + ' ' + isnull(d.employee_lname,'') as backupemp_name " & _
                        "from " & _
                        "emp_leave_entry a left outer join emp_common_master b on a.leave_id=b.id and b.tag_type='leavetype' " & _
                        "left outer join emp_common_master c on a.approval_id=c.id and c.tag_type='leave_approval' " & _
                        "left outer join employees d on a.backup_emp=d.employee_id " & _
                        "where a.employee_id=@Master_Id and a.leave_id<>1006"
                ElseIf strMasterTag.ToUpper = "LEAVE_TAKEN_YEAR" Then
                    ' Leave rows with no leave_till are counted under year 1900 because of the
                    ' isnull default. Years are listed newest first.
                    SQL = "select distinct Year(isnull(leave_till,'01/01/1900')) as LYear from emp_leave_entry where employee_id=@Master_Id  order by Lyear desc"
                ElseIf strMasterTag.ToUpper = "LEAVE_TAKEN_MONTH" Then
                    ' Rows are ordered by month number first and by year second. The same month
                    ' from different years therefore sits together.
                    SQL = "select distinct Year(isnull(leave_till,'01/01/1900')) as LYear,month(isnull(leave_till,'01/01/1900')) as LMonth, datename(MM,isnull(leave_till,'01/01/1900')) as MName from emp_leave_entry where employee_id=@Master_Id  order by LMonth,Lyear desc"
                ElseIf strMasterTag.ToUpper = "COMP_RULES" Then
                    SQL = "select a.applied as chk,a.rule_id as id,a.disp_pos,b.name,a.value from company_rules_tra a left outer join company_rules b on a.rule_id=b.id " & _
                        "where comp_id=@Master_Id order by disp_pos"
                ElseIf strMasterTag.ToUpper = "SELECT_DEVICE" Then
                    ' The fixed All row with dev_id 0 is combined with the company's devices.
                    ' UNION, unlike UNION ALL, also drops duplicate name and id pairs, and there
                    ' is no ORDER BY on the result.
                    SQL = "select 'All' as dev_name, 0 as dev_id union select isnull(dev_name,'') dev_name, isnull(dev_id,0) dev_id from device_info where comp_id=@Master_Id "
                ElseIf strMasterTag.ToUpper = "FILL_EMP_LEAVE_ADD" Or strMasterTag.ToUpper = "FILL_EMP_LEAVE_MODIFY" Then
                    ' The add and modify variants differ only in procedure name and in the extra
                    ' @intOptId1 argument, which only the add call receives.
                    If strMasterTag.ToUpper = "FILL_EMP_LEAVE_ADD" Then
                        SQL = "exec SP_AssignLeave_Add @Master_Id,@intOptId1"
                    Else
                        SQL = "Exec SP_AssignLeave_Modify @Master_Id"
                    End If
                ElseIf strMasterTag.ToUpper = "FILL_EMPALW" Then
                    SQL = "exec GetEmpAllowances @Master_Id"
                ElseIf strMasterTag.ToUpper = "FILL_EMPDED" Then
                    SQL = "exec GetEmpDedLoad @Master_Id"
                ElseIf strMasterTag.ToUpper = "OT_OPTION" Then
                    ' Only rule ids 101, 102 and 103 are read here. AUTOSHIFT below reads 104 to
                    ' 106 from the same table.
                    SQL = "select isnull(rule_id,0) as rule_id,isnull(applied,0) as applied from category_master_tra where rule_id in (101,102,103) and id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "EMPJOINDATE" Then
                    ' Converting with style 102 to varchar(10) keeps only the date part. Casting
                    ' back to datetime gives that date at midnight.
                    SQL = "Select cast(convert(varchar(10),join_date,102) as datetime) as GetDate from Employees where employee_id =@Master_Id"
                ElseIf strMasterTag.ToUpper = "ROSTERMASTERBYDATE" Then
                    ' Returns rosters of shift group Master_Id whose end_date is on or after the
                    ' bound date. fromtodate is built as text in dd/mm/yyyy form (style 103). The
                    ' inner join to emp_common_master keeps only groups tagged shiftgroup.
                    SQL = "select distinct a.id,a.name,a.shift_grp_id,pattern_type,'From : '+convert(varchar ,start_date,103)+' To :'+ convert(varchar,end_date,103)fromtodate," & _
                            "b.applicable_date,isnull(a.first_weekly_off,'') as first_weekly_off ,isnull(a.second_weekly_off,'') as second_weekly_off,isnull(on_days,'') as on_days," & _
                            "isnull(days_status,'') as days_status  from roster_master a inner join category_master_tra b on a.category_id=b.id inner join emp_common_master c on c.tag_type='shiftgroup' and c.id=a.shift_grp_id " & _
                            " where a.shift_grp_id=@Master_Id and a.end_date >=@Dt_Applicable_Month "
                ElseIf strMasterTag.ToUpper = "ROSTER_SCHEDULE" Then
                    ' The paired >= and <= tests compare month and year with the same parameter.
                    ' Each pair is really an equality, so month_date must fall in the calendar
                    ' month of @Dt_Applicable_Month. For example, a bound date in month 4 of year
                    ' Y keeps only schedule rows dated in month 4 of year Y.
                    SQL = "select distinct b.name, a.roster_id,convert(varchar(10),b.start_date,103) as start_date,convert(varchar(10),b.end_date,103) as end_date from emp_shift_schedule a inner join roster_master b on b.id=a.roster_id and a.employee_id=@Master_Id and " & _
                    " month(month_date)>=month(@Dt_Applicable_Month)" & _
                   " and month(month_date)<=month(@Dt_Applicable_Month)" & _
                   " and year(month_date)>=year(@Dt_Applicable_Month)" & _
                   " and year(month_date)<=year(@Dt_Applicable_Month)"
                ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then
                    ' chk is the constant 1, so every permission row for the user comes back
                    ' ticked.
                    SQL = "select 1 as chk, isnull(userid,'') userid, isnull(master_id,'') id, isnull(master_tag,0) tag from user_app_permission where userid=@Master_Id"
                ElseIf strMasterTag.ToUpper = "AUTOSHIFT" Then
                    ' applied is turned into the text Yes or No, and NULL counts as No.
                    SQL = "select isnull(rule_id,0) as rule_id,case when isnull(applied,0)=1 then 'Yes' else 'No' end as applied,ISNULL(time_value,0) as time_value from category_master_tra where rule_id in (104,105,106) and id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "APPROVER" Then
                    SQL = "select * from tbl_team where App_id=@Master_Id and User_Type='U'"
                ElseIf strMasterTag.ToUpper = "FIELDTYPE" Then
                    SQL = "select fieldname from tbl_TemplateField_Master where tagtype=@MasterName or tagtype='ALL'"
                ElseIf strMasterTag.ToUpper = "SMSCONFIQ" Then
                    ' This query and the five after it look for another record with the same name
                    ' or short name. id<>@Master_Id leaves out the record being edited, so any row
                    ' returned means another record already uses the value.
                    SQL = "select * from tbl_SmsSetup where name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "SMSCONFIQSNAME" Then
                    SQL = "select * from tbl_SmsSetup where short_name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "TEMPLATE" Then
                    SQL = "select * from tbl_EmailSetup where name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "TEMPLATESNAME" Then
                    SQL = "select * from tbl_EmailSetup where short_name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                    SQL = "Select * from tbl_sms_api where name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "SMSAPISHORT" Then
                    SQL = "Select * from tbl_sms_api where short_name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "GETEMPIDFROMUSERMASTER" Then
                    SQL = "select emp_id from login_info where id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "REPORT_TEMPLATE_TRA" Then
                    SQL = "select * from tbl_ReportTemplateTransaction where template_id =@Master_Id"
                ElseIf strMasterTag.ToUpper = "LEAVEGROUP_RULE" Then
                    ' When no leave type matches, leave_type is shown as ---Select---. The date
                    ' must match applicable_date exactly.
                    SQL = "select a.rule_id,isnull(a.applied,0) applied,a.leave_group,a.applicable_date,isnull(a.leave_id,0)leave_id,isnull(a.time_value,0)time_value,a.rule_name,isnull(b.disp_name,'---Select---')leave_type,ISNULL(leave_value,0) leave_value" & _
                           " from leavegroup_master_rules a left outer join emp_common_master b on" & _
                           " a.leave_id=b.id and b.tag_type='leavetype' where a.leave_group=@Master_Id" & _
                          " and a.applicable_date=@Dt_Applicable_Month " & _
                          " order by rule_id"
                ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY_GROUP" Or strMasterTag.ToUpper = "COMPOFF_ENTRY" Then
                    ' This window is built only for LEAVE_ENTRY_GROUP and COMPOFF_ENTRY. It spans
                    ' twelve months starting at the first day of the month of Dt_Applicable_Month.
                    Dim strFromdate As String
                    Dim strTodate As String
                    Dim dtfrom As Date
                    Dim dtTo As Date
                    dtfrom = New Date(Dt_Applicable_Month.Year, Dt_Applicable_Month.Month, 1)
                    ' Adding one year and subtracting a day gives the last day of the eleventh
                    ' month after the start. For month 4 of year Y, the window runs from 1 April Y
                    ' to 31 March Y+1.
                    dtTo = dtfrom.AddYears(1).AddDays(-1)
                    strFromdate = String.Empty
                    strTodate = String.Empty
                    ' The parts are joined without zero padding in year-month-day order. Month 4
                    ' of year Y therefore becomes Y-4-1, and the end becomes (Y+1)-3-31.
                    strFromdate = dtfrom.Year.ToString & "-" & dtfrom.Month.ToString & "-" & dtfrom.Day.ToString
                    strTodate = dtTo.Year.ToString & "-" & dtTo.Month.ToString & "-" & dtTo.Day.ToString

                    ' The dates and the current user id are pasted into the text. Only Master_Id
                    ' is bound.
                    SQL = "exec sp_Leave_Detail_Sum '" & strFromdate & "','" & strTodate & "',@Master_Id, " & intCurrent_User.ToString & " "
                ElseIf strMasterTag.ToUpper = "FILL_REIMBURSE_YEAR" Then
                    SQL = "select distinct year(ISNULL(paid_date,'01/01/1900')) as LYear from reimbursement_tra where emp_id=@Master_Id order by Lyear desc "
                ElseIf strMasterTag = "REIMBURSE_FILL_GRID" Then
                    ' This tag is compared without ToUpper, so it matches only when strMasterTag
                    ' is already upper case. Every reimbursement_master row is listed. status is 1
                    ' when the employee has a transaction whose paid_date equals the given date,
                    ' written in yyyy-MM-dd form.
                    SQL = "select " & _
                        "case when b.reimb_id is not null then 1 " & _
                        "else 0 end as status,a.name as reim_name,a.max_amount,isnull(b.tran_id,0) as tran_id,isnull(tran_code,'') as tran_code,isnull(b.paid_date,'') as paid_date,isnull(b.claim_date,'') as claim_date,@Master_Id as emp_id,a.id as reimb_id,ISNULL(b.claim_amt,0) as claim_amt,ISNULL(b.passed_amt,0) as passed_amt," & _
                        "isnull(c.name,'') as passed_by,ISNULL(b.remarks,'') as remarks from reimbursement_master as a " & _
                        "left outer join reimbursement_tra as b " & _
                        "on a.id=b.reimb_id and b.emp_id=@Master_Id and b.paid_date='" & Dt_Applicable_Month.ToString("yyyy-MM-dd") & "' " & _
                        "left outer join emp_common_master as c on b.passed_by=c.id and c.tag_type='LEAVE_APPROVAL' " & _
                        "order by a.id ; "
                ElseIf strMasterTag.ToUpper = "FILL_DATA1" Then
                    ' Single-letter codes are turned into labels by CASE expressions with no ELSE,
                    ' so an unlisted code comes out as NULL. Master_Id is compared with fin_year
                    ' as quoted text here.
                    SQL = "select distinct a.disp_pos as sno,a.id as SectionId ,a.p_id  as parentId,isnull(b.SecName,'') as parent_name  ,a.secname as SectionName ,a.fin_year ,a.alw_nature, Alwnature=case a.alw_nature when 'D' then 'Deduction'" _
                    & " when 'e' then 'Exemption'" _
                    & " when 'O' then 'Other Income' end ,MinCacmode=case a.MinCacMode" _
                    & " when 'A'then 'Amount'" _
                    & " when 'P' then 'Percent' end,MaxcacMode=case a.MaxCacMode when 'A'then 'Amount'" _
                    & " when 'P' then 'Percent' end,Leastmost=case a.LeastMost when 'L'then 'Least'" _
                    & " when 'M' then 'Most' end,a.MinLimit ,a.MaxLimit ,a.MaxCacMode ,a.MaxCacMode ,a.LeastMost, parent_type=case a.parent_type" _
                    & " when 'Y'then'Yes'" _
                    & " when 'N' then 'No'end ,a.disp_pos ,a.section_no , c.year_name  from TdsSectionMst a  left outer  join  TdsSectionMst b on a.p_id=b.id left join finance_year c on a.fin_year =c.id " _
                    & " where a.fin_year='" & Master_Id & "'order by a.id"
                ElseIf strMasterTag.ToUpper = "PERQUSITIS_MSTDISP" Then
                    ' Returns the highest disp_pos for the financial year, or 0 when the year has
                    ' no perquisites yet.
                    SQL = "Select ISNULL(max(disp_pos),0) as  MaxDisp_pos from Perquisites_Mst where fin_year='" & Master_Id & "'"
                ElseIf strMasterTag.ToUpper = "PERQUSITIS_DETAILS" Then
                    ' All perquisites are listed. Detail columns are filled only for employee
                    ' Master_Id, pasted as text, and the month bound as @Dt_Applicable_Month.
                    ' Otherwise they are NULL.
                    SQL = "select a.PerkName,b.sno,b.Month,b.EmpId,b.perk_id,b.perkamt,b.EmpContr,a.disp_pos " _
                    & " from Perquisites_Mst a left join Perquisites_details b on a.id=b.perk_Id " _
                    & " and b.empId=" & Master_Id & " and b.Month=@Dt_Applicable_Month "
                ElseIf strMasterTag.ToUpper = "EMP_ADJUSTMENT_PROCESS" Then
                    SQL = "exec sp_getAdjustment @Master_Id,@Dt_Applicable_Month"
                ElseIf strMasterTag.ToUpper = "OTGROUP" Then
                    ' This branch builds an UPDATE rather than a SELECT. It copies settings from
                    ' ot_config onto every emp_ot_config row that shares ot_id Master_Id, and sets
                    ' mdate to the server time. It still goes through the same FillDataSet call at
                    ' the end.
                    SQL = "update emp_ot_config set ot_name=b.ot_name,app_date=b.app_date,calc_mode=b.calc_mode,pay_rate=b.pay_rate,max_ot_alwd=b.max_ot_alwd,round_off=b.round_off,round_type=b.round_type ,formula=b.formula,formula_id=a.formula_id,ot_wages=b.ot_wages,is_show=b.is_show,is_active=b.is_active,is_esic=b.is_esic,mdate=GETDATE(),muser=b.muser  " & _
                         " from emp_ot_config a inner join ot_config b on a.ot_id=b.ot_id where b.ot_id= " & Master_Id & ""
                ElseIf strMasterTag.ToUpper = "OTGROUP_GRID" Then
                    SQL = "exec [SP_EmpForOTGroup] @Master_Id"
                ElseIf strMasterTag.ToUpper = "COUNTGROUPYEAR" Then
                    ' Counts how many distinct start months the leave group has rows for.
                    SQL = "Select count(distinct start_month) as TotYear from leavegroup_master where id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "FINALDAY_CALC_MONTH" Then
                    SQL = "exec sp_get_Calc_month"
                ElseIf strMasterTag.ToUpper = "CALC_MONTH_FOR_ATTEN" Then
                    ' This tag and the next select the calc_month rows flagged as the current
                    ' calculation month and current salary month.
                    SQL = "select * from calc_month where isCalcMonth=1"
                ElseIf strMasterTag.ToUpper = "CALC_SALARY_FOR_ATTEN" Then
                    SQL = "select * from calc_month where isCalcSalary=1"
                ElseIf strMasterTag.ToUpper = "COUNTGROUPYEAR" Then
                    SQL = "Select count(distinct start_month) as TotYear from leavegroup_master where id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "COMPOFF_RULE" Then
                    ' Only rules whose applicable_date equals the bound date exactly are returned.
                    ' NULL names, values and flags become empty text or 0.
                    SQL = "select isnull(a.rule_id,0)rule_id, isnull(a.rule_Name,'')rule_Name,isnull(a.rule_Value,0)rule_Value,isnull(a.leavegroup_id,0)leavegroup_id ,isnull(a.applied,0)applied,a.applicable_date from compoff_rules_tra a" & _
                     " where a.leavegroup_id=@Master_Id and a.applicable_date=@Dt_Applicable_Month"
                ElseIf strMasterTag.ToUpper = "FILL_SELECTED_COMPOFF_RULES" Or strMasterTag.ToUpper = "COMP_OFF" Then
                    ' Both tags run the same procedure, and both appear in the date-binding list
                    ' below.
                    SQL = "exec MySp_CompOffRulesByMonth @Master_Id,@Dt_Applicable_Month"
                ElseIf strMasterTag.ToUpper = "LEAVEGROUP_NEW" Then
                    SQL = "Exec [SP_EmpForLeaveGroup] @Master_Id,@Dt_Applicable_Month"
                ElseIf strMasterTag.ToUpper = "LEAVEGROUP_OVERRIDE" Then
                    SQL = "Exec [SP_EmpForLeaveGroup_Overide] @Master_Id,@Dt_Applicable_Month"
                ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then
                    ' This is the only procedure call here that takes no arguments. @Master_Id is
                    ' still bound below but goes unused by the text.
                    SQL = "Exec [SP_EmpForLeaveGroup_Assign]"
                ElseIf strMasterTag.ToUpper = "LEAVEGROUP_PREVIOUS" Then
                    SQL = "exec sp_GetPreviousYearData @Master_Id"
                ElseIf strMasterTag.ToUpper = "LEAVEGROUP_REMOVE" Then
                    SQL = "exec sp_EmpForLeaveGroup_Remove @Master_Id,@Dt_Applicable_Month"
                ElseIf strMasterTag.ToUpper = "EMPASSIGN_GRID" Or strMasterTag.ToUpper = "EMPNEWALW_GRID" Or strMasterTag.ToUpper = "EMPOVERRIGHT_GRID" Then
                    ' The tag is passed through with its original letter case as the second
                    ' procedure argument, so the procedure can tell the three grids apart.
                    SQL = "exec [SP_EmpForPayGroup] @Master_Id,'" & strMasterTag & "'"
                ElseIf strMasterTag.ToUpper = "COMPOFF_COMBO" Then
                    ' The label joins the first four characters of style 100, the month
                    ' abbreviation and a space, with the first four of style 120, the year. The
                    ' raw date is also returned as applicable_date1 so the caller has a real date
                    ' value.
                    SQL = "select distinct " & _
                            "CONVERT(varCHAR(4), applicable_date, 100) +'/'+ CONVERT(varCHAR(4), applicable_date, 120) as 'applicable_date'" & _
                           "  ,a.applicable_date as applicable_date1 from compoff_rules_tra " & _
                            " a where leavegroup_id =@Master_Id and Group_ApplicableMonth = @Dt_Applicable_Month" & _
                            " order by a.applicable_date desc "
                ElseIf strMasterTag.ToUpper = "ENCASHMENT_TAKEN_YEAR" Then
                    SQL = "select distinct Year(isnull(att_month,'01/01/1900')) as LYear from leave_encash_entry where emp_id=@Master_Id  order by Lyear desc"
                ElseIf strMasterTag.ToUpper = "ENCASHMENT_TAKEN_MONTH" Then
                    SQL = "select distinct Year(isnull(att_month,'01/01/1900')) as LYear,month(isnull(att_month,'01/01/1900')) as LMonth, datename(MM,isnull(att_month,'01/01/1900')) as MName from leave_encash_entry where emp_id=@Master_Id  order by LMonth,Lyear desc"
                ElseIf strMasterTag.ToUpper = "ENCASH_LEAVE_TAKEN" Then
                    ' Encashment rows with leave_id 1006 or 1010 are left out. COMPOFF_ENCASH
                    ' below returns only the 1010 rows.
                    SQL = "select distinct a.sno_id,isnull(b.disp_name,'') leave_type, isnull(a.att_month,'01/01/1900') as encashment_date, isnull(a.encash_days,0) encash_days,isnull(a.remarks,'')as remarks,isnull(c.name,'') as approval, " & _
                        "month(isnull(a.att_month,'01/01/1900')) as LMonth,Year(isnull(a.att_month,'01/01/1900')) as LYear from leave_encash_entry a " & _
                        "left outer join emp_common_master b on a.leave_id=b.id and b.tag_type='leavetype' " & _
                        "left outer join emp_common_master c on a.approval_id=c.id and c.tag_type='leave_approval' " & _
                        "where a.emp_id=@Master_Id and a.leave_id not in (1006,1010)"
                ElseIf strMasterTag.ToUpper = "EMP_COMPOFFLEAVE_TAKEN" Then
                    ' The inner join keeps only leave entries that have emp_compoffdays rows
                    ' tagged ATT, and EMP_COMPOFFLEAVE_OT uses OT instead. The STUFF and FOR XML
                    ' PATH subquery joins the entry's dates as dd-mm-yyyy (style 105) separated by
                    ' commas. STUFF replaces the leading comma and space with a single space.
                    ' approval falls back from the approval master name, to the employee first
                    ' name, to the login name. Rows with is_approved P are left out.
                    SQL = "select distinct a.id,isnull(b.disp_name,'') leave_type,isnull(a.leave_id,0) as leave_id ,isnull(a.leave_from,'01/01/1900') as leave_from, " & _
                       "isnull(a.leave_till,'01/01/1900') as leave_till,isnull(a.leave_status,'') leave_status,isnull(a.reason,'') as reason,isnull(a.remarks,'')as remarks,isnull(c.name,isnull(emp.employee_fname,l.login_name)) as approval, " & _
                       "month(isnull(a.leave_till,'01/01/1900')) as LMonth,Year(isnull(a.leave_till,'01/01/1900')) as LYear,  " & _
                       "isnull(a.taken,0) taken,isnull(a.approval_id,0) as approval_id, isnull(a.start_time,'01/01/1900 00:00') start_time,isnull(a.end_time,'01/01/1900 00:00') end_time, " & _
                       "isnull(a.Tran_id,0) as Tran_id,(isnull(m.employee_fname ,'')+' '+ isnull(m.employee_lname,''))  as Backup_emp ,(select distinct STUFF((SELECT ', ' + CAST(CONVERT(varchar(10), ec.Att_month, 105) as VARCHAR(10)) " & _
                       "[text()] FROM  emp_compoffdays ec where ec.Emp_id=a.employee_id  and ec.tran_id=a.tran_id  FOR XML PATH(''), " & _
                       "TYPE).value('.','NVARCHAR(MAX)'),1,2,' ') FROM emp_compoffdays ec where ec.Emp_id=a.employee_id  and ec.tran_id=a.tran_id  ) as 'Att_month' " & _
                       "from emp_leave_entry a left outer join emp_common_master b on a.leave_id=b.id and b.tag_type='leavetype' " & _
                       "left outer join emp_common_master c on a.approval_id=c.id and c.tag_type='leave_approval'left join employees emp on emp.employee_id=a.approval_id left join login_info l on l.id=approval_id inner join emp_compoffdays ecoff on a.employee_id=ecoff.emp_id " & _
                       " and a.Tran_id=ecoff.Tran_id and ecoff.agnst_tag='ATT' left join employees m  on a.backup_emp =m.employee_id" & _
                       " where a.employee_id= '" & Master_Id & "' and a.leave_id=1010 and is_approved<>'P'"
                ElseIf strMasterTag.ToUpper = "EMP_COMPOFFLEAVE_OT" Then
                    ' Same shape as the ATT query above, but for compoff days tagged OT and
                    ' without the backup employee column. Here Master_Id is bound rather than
                    ' pasted.
                    SQL = "select distinct a.id,isnull(b.disp_name,'') leave_type,isnull(a.leave_id,0) as leave_id ,isnull(a.leave_from,'01/01/1900') as leave_from, " & _
                      "isnull(a.leave_till,'01/01/1900') as leave_till,isnull(a.leave_status,'') leave_status,isnull(a.reason,'') as reason,isnull(a.remarks,'')as remarks,isnull(c.name,isnull(emp.employee_fname,l.login_name)) as approval, " & _
                      "month(isnull(a.leave_till,'01/01/1900')) as LMonth,Year(isnull(a.leave_till,'01/01/1900')) as LYear,  " & _
                      "isnull(a.taken,0) taken,isnull(a.approval_id,0) as approval_id, isnull(a.start_time,'01/01/1900 00:00') start_time,isnull(a.end_time,'01/01/1900 00:00') end_time, " & _
                      "isnull(a.Tran_id,0) as Tran_id, (select distinct STUFF((SELECT ', ' + CAST(CONVERT(varchar(10), ec.Att_month, 105) as VARCHAR(10)) " & _
                      "[text()] FROM  emp_compoffdays ec where ec.Emp_id=a.employee_id  and ec.tran_id=a.tran_id  FOR XML PATH(''), " & _
                      "TYPE).value('.','NVARCHAR(MAX)'),1,2,' ')  FROM emp_compoffdays ec where ec.Emp_id=a.employee_id  and ec.tran_id=a.tran_id  ) as 'Att_month' " & _
                      "from emp_leave_entry a left outer join emp_common_master b on a.leave_id=b.id and b.tag_type='leavetype' " & _
                      "left outer join emp_common_master c on a.approval_id=c.id and c.tag_type='leave_approval'left join employees emp on emp.employee_id=a.approval_id left join login_info l on l.id=approval_id inner join emp_compoffdays ecoff on a.employee_id=ecoff.emp_id " & _
                      " and a.Tran_id=ecoff.Tran_id and ecoff.agnst_tag='OT'" & _
                      " where a.employee_id= @Master_Id and a.leave_id=1010 and is_approved<>'P'"
                ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY_GROUP" Or strMasterTag.ToUpper = "COMPOFF_ENTRY" Then
                    Dim strFromdate As String
                    Dim strTodate As String
                    Dim dtfrom As Date
                    Dim dtTo As Date
                    dtfrom = New Date(Dt_Applicable_Month.Year, Dt_Applicable_Month.Month, 1)
                    dtTo = dtfrom.AddYears(1).AddDays(-1)
                    strFromdate = String.Empty
                    strTodate = String.Empty
                    strFromdate = dtfrom.Year.ToString & "-" & dtfrom.Month.ToString & "-" & dtfrom.Day.ToString
                    strTodate = dtTo.Year.ToString & "-" & dtTo.Month.ToString & "-" & dtTo.Day.ToString

                    SQL = "exec sp_Leave_Detail_Sum '" & strFromdate & "','" & strTodate & "',@Master_Id, " & intCurrent_User.ToString & " "
                ElseIf strMasterTag.ToUpper = "COMPOFF_ENCASH" Then
                    SQL = "select distinct a.sno_id,isnull(b.disp_name,'') leave_type, isnull(a.att_month,'01/01/1900') as encashment_date, isnull(a.encash_days,0) encash_days,isnull(a.remarks,'')as remarks,isnull(c.name,'') as approval, " & _
                        "month(isnull(a.att_month,'01/01/1900')) as LMonth,Year(isnull(a.att_month,'01/01/1900')) as LYear,a.tran_id from leave_encash_entry a " & _
                        "left outer join emp_common_master b on a.leave_id=b.id and b.tag_type='leavetype' " & _
                        "left outer join emp_common_master c on a.approval_id=c.id and c.tag_type='leave_approval' " & _
                        "where a.emp_id=" & Master_Id & " and a.leave_id=1010"
                ElseIf strMasterTag.ToUpper = "COFFLEAVE" Then
                    ' Returns the leave group's rows for leave_id 1010 only.
                    SQL = "select * from leavegroup_master where id=@Master_Id  and leave_id=1010"
                ElseIf strMasterTag.ToUpper = "CHECK_ISCALC_MONTH" Then
                    SQL = "select id,att_month,Isnull(IsCalcMonth,0) as IsCalcMonth ,ISNULL(IsCalcSalary,0) as IsCalcSalary from Calc_Month where IsCalcMonth=1"
                ElseIf strMasterTag.ToUpper = "REQDAYS_INCMNY" Then
                    ' Each NULL tot_att_days counts as 0. The outer isnull returns 0 when the
                    ' employee has no rows at all, since SUM over no rows is NULL.
                    SQL = "Select isnull(SUM(CASE WHEN  a.tot_att_days  IS NULL THEN 0 ELSE   a.tot_att_days   END),0) AS   working_days   from emp_working_tra a" _
                    & " where  a.employee_id=" & Master_Id & ""
                ElseIf strMasterTag.ToUpper = "GET_EMP_ID" Then
                    ' GET_EMP_ID binds all three values. It is in both binding lists below, and
                    ' the Access path has its own method for it.
                    SQL = "Exec uspGetActiveEmpId @Master_Id,@Dt_Applicable_Month,@intOptId1"
                End If

                ' This substitution runs after the SQL text is built, so it only reaches the bound
                ' @Dt_Applicable_Month. Branches that paste the month, year or date into the text
                ' (SHIFTGROUPDTL, HOLIDAY_GROUP_ID, REIMBURSE_FILL_GRID, the
                ' leave summary window) still see year 1. It is needed because SQL Server datetime
                ' cannot hold dates before 1753.
                If Dt_Applicable_Month = Nothing Then
                    Dt_Applicable_Month = "01/01/1900"
                End If
                ' This is called after SQL is assigned and before any AddParameter, which is the
                ' order the SQL path keeps.
                InitializeCommand(strDbType)
                ' @Master_Id is bound for every SQL tag, including those that paste Master_Id into
                ' the text or do not use it.
                AddParameter("@Master_Id", SqlDbType.Int, 32, Master_Id)
                ' Only these tags get @Dt_Applicable_Month. A tag that is not listed but whose
                ' text uses the name would have no value bound for it. Because the substitution
                ' above runs first, these tags receive 1 Jan 1900 when no date is given.
                If strMasterTag.ToUpper = "WO_II" Or strMasterTag.ToUpper = "ROSTER_SCHEDULE" Or _
                strMasterTag.ToUpper = "LEAVE_GROUP_ID" Or strMasterTag.ToUpper = "LEAVEGROUP_RULE" Or _
                strMasterTag.ToUpper = "EMP_ADJUSTMENT_PROCESS" Or strMasterTag.ToUpper = "COMP_OFF" Or _
                strMasterTag.ToUpper = "LEAVEGROUP_NEW" Or strMasterTag.ToUpper = "LEAVEGROUP_OVERRIDE" Or strMasterTag.ToUpper = "LEAVEGROUP_REMOVE" Or _
                strMasterTag.ToUpper = "COMPOFF_COMBO" Or strMasterTag.ToUpper = "FILL_SELECTED_COMPOFF_RULES" Or strMasterTag.ToUpper = "GET_EMP_ID" Or _
                strMasterTag.ToUpper = "ROSTERMASTERBYDATE" Or strMasterTag.ToUpper = "COMPOFF_RULE" Or strMasterTag.ToUpper = "PERQUSITIS_DETAILS" Then
                    AddParameter("@Dt_Applicable_Month", SqlDbType.DateTime, 16, Dt_Applicable_Month)
                End If
                ' FILL_EMP_LEAVE_MODIFY shares a branch with the add tag but takes no @intOptId1,
                ' so the parameter is added for the add tag only.
                If strMasterTag.ToUpper = "FILL_EMP_LEAVE_ADD" Or strMasterTag.ToUpper = "GET_EMP_ID" Then
                    AddParameter("@intOptId1", SqlDbType.Int, 32, intOptId1)
                End If
            Else
                ' Only the trimmed SQL test is lenient about spaces. This comparison uses the
                ' value as given, upper-cased.
                If strDbType.ToUpper = "ACCESS" Then
                    ' These seven tags return early from dedicated methods and skip FillDataSet.
                    ' LEAVE_ENTRY_GROUP receives no date window on this path, and COMPOFF_ENTRY is
                    ' not in this list.
                    If strMasterTag.ToUpper = "LEAVE_ENTRY_GROUP" Then
                        Return sp_Leave_Detail_Sum(strConstring, Master_Id, intCurrent_User, strDbType)
                    ElseIf strMasterTag.ToUpper = "EMP_LEAVE_DTL" Then
                        Return sp_Get_All_Leave_Summary(strConstring, Master_Id, strDbType)
                    ElseIf strMasterTag.ToUpper = "EMP_LEAVE_TAKEN" Then
                        Return EMP_LEAVE_TAKEN(strConstring, Master_Id, strDbType)
                    ElseIf strMasterTag.ToUpper = "FILL_EMP_LEAVE_ADD" Or strMasterTag.ToUpper = "FILL_EMP_LEAVE_MODIFY" Then
                        If strMasterTag.ToUpper = "FILL_EMP_LEAVE_ADD" Then
                            Return SP_AssignLeave_Add(strConstring, Master_Id, "ADD", strDbType, intOptId1)
                        Else
                            Return SP_AssignLeave_Modify(strConstring, Master_Id, "MODIFY", strDbType, 0)
                        End If
                    ElseIf strMasterTag.ToUpper = "LEAVEGROUP_REMOVE" Then
                        Return SP_EmpForLeaveGroup_Remove(strConstring, Master_Id, Dt_Applicable_Month, strDbType)
                    ElseIf strMasterTag.ToUpper = "GET_EMP_ID" Then
                        Return uspGetActiveEmpId(strConstring, Master_Id, Dt_Applicable_Month, strDbType)
                    Else
                        ' The result of this call is not returned. Control falls through to the
                        ' shared FillDataSet call below.
                        GetMasterById_Access(Master_Id, Dt_Applicable_Month, strDbType)
                    End If

                Else
                    ' Any database type other than SQL or ACCESS ends up here.
                    GetMasterById_Oracle(Master_Id, Dt_Applicable_Month, strDbType)
                End If
            End If
            ' Every path that did not return early reaches this call, with the empty ds and the
            ' table name Master_info.
            FillDataSet(ds, "Master_info", strDbType)
            Return ds
        Catch ex As Exception
            ' The new exception carries the caught message and the caught exception's own
            ' InnerException. The caught exception itself is not attached as the inner exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
