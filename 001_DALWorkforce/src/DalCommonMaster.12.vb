' Builds and runs one lookup or grid query for the workforce screens. The query is chosen by the
' class member strMasterTag and the database kind in strDbType. For SQL Server, a long If/ElseIf
' chain writes T-SQL text or a stored-procedure call into the shared SQL member. intEmpId is used
' as whatever key the tag needs: an employee, roster, year, master id or report code. For many
' tags, intCurrent_User limits rows through user_app_permission when it is not 1. Access and
' Oracle requests go to separate builders, and then InitializeCommand and FillDataSet run in that
' order. Callers must set strMasterTag first, because the whole choice depends on it and one
' branch rewrites it.
Imports System.Data.Odbc
Imports System
Imports Oracle.DataAccess.Client
Imports System.Data.SqlClient


Partial Public Class DalCommonMaster
    Inherits DALBase

    ''' <summary>
    ''' Returns a DataSet for the current strMasterTag. intEmpId is optional; its default of Nothing
    ''' becomes 0 for an Integer, so tags that test for "no id" are really testing for 0. strDbType
    ''' defaults to SQL, and anything other than SQL or ACCESS, after trimming and upper-casing,
    ''' takes the Oracle path. Most tag tests apply ToUpper, so tag case does not matter except
    ''' where a branch compares the raw string.
    ''' </summary>
    Function GetMaster_Info(Optional ByVal intEmpId As Integer = Nothing, Optional ByVal strDbType As String = "SQL") As DataSet
        ' dsInfo is created here, fresh on every call. The ACCESS helper calls replace it with
        ' their own result.
        Dim dsInfo As DataSet
        Dim strCaption As String
        ' strMstTagType holds a short code derived from the tag. It is used only by the FILL_*
        ' formula branches and the loan/advance branches.
        Dim strMstTagType As String
        Try
            dsInfo = New DataSet
            ' Trim plus ToUpper means values such as " sql " or "Sql" still select the SQL Server
            ' branch.
            If strDbType.Trim.ToUpper = "SQL" Then
                If strMasterTag.ToUpper = "EMPMST" Then
                    ' Employee list through a stored procedure that receives both the employee id
                    ' and the logged-in user id. Whatever the procedure returns becomes the result
                    ' table.
                    SQL = "exec  [SP_GetEmployee_BranchWise] " & intEmpId.ToString & ", " & intCurrent_User.ToString & ""
                ElseIf strMasterTag.ToUpper = "EMPMST_SELECTED" Then
                    ' Only the employee id is passed here; the current user is not sent to this
                    ' procedure.
                    SQL = "exec  [Sp_Get_SelectedEmploye] " & intEmpId.ToString & " "
                ElseIf strMasterTag.ToUpper = "RELEASE" Then
                    ' Returns at most one row: the release_info entry with the highest rel_id.
                    SQL = "select top 1 rel_id,rel_version,rel_date,remarks from release_info order by rel_id desc"
                ElseIf strMasterTag.ToUpper = "ATTENDANCE_PROCESS" Then
                    ' Runs the attendance procedure through the same fill path, so any result set
                    ' it returns ends up in dsInfo.
                    SQL = "exec Attendance_Process"
                ElseIf strMasterTag.ToUpper = "ROLE" Then
                    ' Role rows from emp_common_master. The constant columns assign and
                    ' view_rights give each row fixed Assign and View cell text.
                    SQL = "Select isnull(id,0) as id, isnull(name,'') as name, isnull(disp_name,'') disp_name, isnull(remarks,'') as remarks,'Assign' as assign,'View' as view_rights from emp_common_master where tag_type='" & strMasterTag & "' "
                ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "REPORTGROUPMASTER" Or strMasterTag.ToUpper = "LOANTYPE" Or strMasterTag.ToUpper = "RELATIONSHIP" Then
                    ' Only DEPARTMENT and DESIGNATION are filtered by user permissions, and only
                    ' when intCurrent_User is greater than 1. For user 0 or 1 this test fails, so
                    ' those users get the unfiltered list.
                    If intCurrent_User > 1 And (strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION") Then
                        ' The permission join keeps only master ids granted to this user under the
                        ' same tag. This shape has no leave_type column, so callers must not rely
                        ' on that column for filtered users.
                        SQL = "Select isnull(a.id,0) as id, isnull(a.name,'') as name, isnull(a.disp_name,'') as disp_name, isnull(a.remarks,'') as remarks,isnull(a.without_pay,'No') as without_pay,isnull(a.is_maternity,'No') as is_maternity from emp_common_master a  " & _
                               " inner join user_app_permission c on (c.master_id = a.id and c.userid = " & intCurrent_User.ToString & " and c.master_tag='" & strMasterTag & "' )" & _
                               " where a.tag_type='" & strMasterTag & "' "
                    Else
                        ' The unfiltered shape left-joins leavetypetag so each row carries
                        ' leave_type, with 0 when no tag is linked. Rows are kept even without a
                        ' link because of the outer join.
                        SQL = "Select isnull(a.id,0) as id, isnull(a.name,'') as name, isnull(a.disp_name,'') disp_name, isnull(a.remarks,'') as remarks,isnull(a.without_pay,'No') as without_pay,isnull(a.is_maternity,'No') as is_maternity,ISNULL(b.leave_type ,0)as leave_type  from emp_common_master a  left outer join leavetypetag b on a.leave_tag_id =b.id  where tag_type='" & strMasterTag & "'"
                    End If
                ElseIf strMasterTag.ToUpper = "USERACCESS" Then
                    ' USERACCESS reads the same rows as ROLE, with tag_type fixed to ROLE, but
                    ' without the Assign/View columns.
                    SQL = "Select isnull(id,0) as id, isnull(name,'') as name, isnull(disp_name,'') disp_name, isnull(remarks,'') as remarks from emp_common_master where tag_type='ROLE' "
                ElseIf strMasterTag.ToUpper = "BRANCH" Then
                    ' User 1 sees every branch. Any other value, including 0, goes to the Else and
                    ' is filtered by user_app_permission with master_tag branch.
                    If intCurrent_User = 1 Then
                        ' The address column joins addressL1, a space, addressL2, then city,
                        ' state, pin and country. Each part gets a separator (", " or "-" for pin)
                        ' only when it is non-empty and not the first non-empty part. Example: L1
                        ' 'A1', L2 '', city 'C', state '', pin '9', country 'K' gives 'A1 , C-9,
                        ' K'. NULL parts make datalength NULL, so the CASE falls to its other WHEN
                        ' or ELSE.
                        SQL = "select isnull(a.id,0) id,isnull(a.name,'') name, isnull(a.branch_phoneno,'') branch_phoneno,isnull(a.branch_mobileno,'') branch_mobileno,isnull(a.branch_email,'') branch_email, " & _
                              "isnull(a.addressL1,'') + space(1) + isnull(a.addressL2,'') + case when (datalength(a.addressL1)=0 and datalength(a.addressL2)= 0) then " & _
                                "isnull(b.name,'') when datalength(b.name)>0 then ', ' + isnull(b.name,'') else '' end + " & _
                                "case when (datalength(a.addressL1)=0 and datalength(a.addressL2)= 0 and datalength(b.name)=0) then " & _
                                "isnull(c.name,'') when datalength(c.name)>0 then ', ' + isnull(c.name,'') else '' end + " & _
                                "case when (datalength(a.addressL1)=0 and datalength(a.addressL2)= 0 and datalength(b.name)=0 and datalength(c.name)=0) " & _
                                "then isnull(a.pin_code,'') when datalength(a.pin_code)>0 then '-' + isnull(a.pin_code,'') else '' end" & _
                                " + case when (datalength(a.addressL1)=0 and datalength(a.addressL2)= 0 and datalength(b.name)=0 and datalength(c.name)=0 and datalength(a.pin_code)=0) then " & _
                                "isnull(d.name,'') when datalength(d.name)>0 then ', ' + isnull(d.name,'') else '' end address, " &
                             "isnull(a.remarks,'') remarks,isnull(a.addressL1,'') addressL1, isnull(a.addressL2,'') addressL2, isnull(d.name,'') country_id,isnull(c.name,'') state_id," & _
                                "isnull(b.name,'') city_id,isnull(a.pin_code,'') pin_code,isnull(auto_series,'') as auto_series,isnull(prefix,'') as prefix,isnull(suffix,'') as suffix,isnull(start_no,1) as start_no,isnull(numeric_width,0) as numeric_width,isnull(pad_char,'0') as pad_char,isnull(pf_alwd,'') as pf_alwd,isnull(pf_no,'') as pf_no,isnull(pf_startfrom,'') as pf_startfrom,isnull(pf_office,'') as pf_office,isnull(esic_alwd,'') as esic_alwd,isnull(esic_no,'') as esic_no,isnull(esic_startfrom,'') as esic_startfrom,isnull(esic_office,'') as esic_office from branch_master a " & _
                                "left outer join country_state_city b on a.city_id=b.id and b.tag_type='city' " & _
                                "left outer join country_state_city c on a.state_id=c.id and c.tag_type='state' " & _
                                "left outer join country_state_city d on a.country_id=d.id and d.tag_type='country' "
                    Else
                        ' Same columns and address rule as the unfiltered query. The extra inner
                        ' join on user_app_permission drops branches not granted to
                        ' intCurrent_User.
                        SQL = "select isnull(a.id,0) id,isnull(a.name,'') name, isnull(a.branch_phoneno,'') branch_phoneno,isnull(a.branch_mobileno,'') branch_mobileno,isnull(a.branch_email,'') branch_email, isnull(a.addressL1,'') + space(1) + isnull(a.addressL2,'') + case when (datalength(a.addressL1)=0 and datalength(a.addressL2)= 0) then " & _
                            "isnull(b.name,'') when datalength(b.name)>0 then ', ' + isnull(b.name,'') else '' end + " & _
                            "case when (datalength(a.addressL1)=0 and datalength(a.addressL2)= 0 and datalength(b.name)=0) then " & _
                            "isnull(c.name,'') when datalength(c.name)>0 then ', ' + isnull(c.name,'') else '' end + " & _
                            "case when (datalength(a.addressL1)=0 and datalength(a.addressL2)= 0 and datalength(b.name)=0 and datalength(c.name)=0) " & _
                            "then isnull(a.pin_code,'') when datalength(a.pin_code)>0 then '-' + isnull(a.pin_code,'') else '' end" & _
                            " + case when (datalength(a.addressL1)=0 and datalength(a.addressL2)= 0 and datalength(b.name)=0 and datalength(c.name)=0 and datalength(a.pin_code)=0) then " & _
                             "isnull(d.name,'') when datalength(d.name)>0 then ', ' + isnull(d.name,'') else '' end address, " &
                                "isnull(a.remarks,'') remarks,isnull(a.addressL1,'') addressL1, isnull(a.addressL2,'') addressL2, isnull(d.name,'') country_id,isnull(c.name,'') state_id," & _
                                "isnull(b.name,'') city_id,isnull(a.pin_code,'') pin_code,isnull(auto_series,'') as auto_series,isnull(prefix,'') as prefix,isnull(suffix,'') as suffix,isnull(start_no,1) as start_no,isnull(numeric_width,0) as numeric_width,isnull(pad_char,'0') as pad_char,isnull(pf_alwd,'') as pf_alwd,isnull(pf_no,'') as pf_no,isnull(pf_startfrom,'') as pf_startfrom,isnull(pf_office,'') as pf_office,isnull(esic_alwd,'') as esic_alwd,isnull(esic_no,'') as esic_no,isnull(esic_startfrom,'') as esic_startfrom,isnull(esic_office,'') as esic_office " & _
                              " from branch_master a " & _
                              "left outer join country_state_city b on a.city_id=b.id and b.tag_type='city' " & _
                              "left outer join country_state_city c on a.state_id=c.id and c.tag_type='state' " & _
                              "left outer join country_state_city d on a.country_id=d.id and d.tag_type='country' inner join user_app_permission e on (e.master_id = a.id and e.userid = " & intCurrent_User.ToString & " and e.master_tag='branch')"
                    End If
                ElseIf strMasterTag.ToUpper = "CSC" Or strMasterTag.ToUpper = "COUNTRY" Or strMasterTag.ToUpper = "STATE" Or strMasterTag.ToUpper = "CITY" Then
                    ' CSC returns every country, state and city row together with parent_id, so
                    ' the caller can build the hierarchy itself.
                    If strMasterTag.ToUpper = "CSC" Then
                        SQL = "Select isnull(id,0) as id, isnull(name,'') as name,isnull(tag_type,'') as tag_type, isnull(parent_id,0) parent_id from country_state_city "

                    ElseIf strMasterTag.ToUpper = "COUNTRY" Then
                        ' The tag value (COUNTRY) is used directly as the tag_type filter.
                        SQL = "Select isnull(id,0) as id, isnull(name,'') as name,isnull(remarks,'') remarks from country_state_city where tag_type='" & strMasterTag & "' "

                    ElseIf strMasterTag.ToUpper = "STATE" Then
                        ' Each state is joined to its parent country. The inner join drops states
                        ' whose parent_id has no matching row.
                        SQL = "Select isnull(a.id,0) as id, isnull(a.name,'') as name, isnull(b.name,'') country, isnull(a.remarks,'') remarks " & _
                              "from country_state_city a inner join country_state_city b on a.parent_id=b.id where a.tag_type='" & strMasterTag & "' "
                    ElseIf strMasterTag.ToUpper = "CITY" Then
                        ' A two-level self-join climbs from city to state to country. A city is
                        ' returned only if both ancestors exist.
                        SQL = "Select isnull(a.id,0) as id, isnull(a.name,'') as name, isnull(a.pin_code,'') pin_code,isnull(a.std_code,'') std_code, isnull(b.name,'') state, isnull(c.name,'') country, isnull(a.remarks,'') remarks " & _
                              "from country_state_city a inner join country_state_city b on a.parent_id=b.id inner join country_state_city c on b.parent_id=c.id where a.tag_type='" & strMasterTag & "' "
                    End If
                ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                    ' shift_status is shown as Night Shift only for 'N'; every other value,
                    ' including NULL, becomes Day Shift. Null halfday_end falls back to the
                    ' sentinel date, and the grace values fall back to 0.
                    SQL = "Select isnull(id,0) as id,isnull(name,'') as name,isnull(disp_name,'') as disp_name ," & _
                          "shift_start,shift_end,isnull(shift_minute,0) as shift_minute ,isnull(expected_minute,0) as expected_minute,isnull(totalbreak_no,0) as totalbreak_no,apply_month," & _
                          "case shift_status when 'N' then 'Night Shift' else 'Day Shift' end as shift_status,isnull(halfday_end,'01/01/1900')halfday_end,isnull(halfday_minwork,0)halfday_minwork,isnull(grace_before,0)grace_before,isnull(grace_after,0)grace_after from shift_master"
                ElseIf strMasterTag.ToUpper = "SHIFTGROUP" Then
                    ' Groups by the shift group and returns its latest applicable_month.
                    ' Converting with style 101 and casting back to datetime removes the time
                    ' portion.
                    SQL = "Select distinct isnull(id,0) as id, isnull(name,'') as name, isnull(disp_name,'') as disp_name,cast(convert(varchar(10),max(applicable_month),101) as datetime) as applicable_month from emp_common_master a inner join  grp_master_assign b on a.id=b.grp_id and a.tag_type='" + strMasterTag + "' group by id,name,disp_name"
                ElseIf strMasterTag.ToUpper = "SHIFTGROUPDTLNEW" Then
                    ' Lists all shifts with an unchecked chk and grp_id 0. Start and end are cut
                    ' to HH:MM by converting to char(5) with style 108.
                    SQL = "select  0 as chk, id,0 as grp_id,name,disp_name,convert(char(5),shift_start,108) as start_time,convert(char(5),shift_end,108) as end_time from shift_master"
                ElseIf strMasterTag.ToUpper = "EMP_Q" Then
                    ' Qualification rows with their class name looked up from the QUALIFICATION
                    ' entries of emp_common_master. Rows for all employees are returned;
                    ' employee_id lets the caller filter.
                    SQL = "select isnull(b.name,'') class_name, isnull(a.college_name,'') college_name, isnull(a.marks_obtained,0) marks_obtained, isnull(a.grade_obtained,'') grade_obtained, " & _
                        "isnull(a.passing_year,0) passing_year, isnull(a.employee_id,0) employee_id,sno from qualification a join emp_common_master b on a.class_id=b.id where b.tag_type='QUALIFICATION'"
                ElseIf strMasterTag.ToUpper = "EMP_E" Then
                    ' Experience rows for all employees, not filtered by intEmpId.
                    SQL = "select isnull(previous_company,'') previous_company, isnull(designation,'') designation,isnull(total_exp,0) total_exp, isnull(annual_salary,0) annual_salary, " & _
                        "isnull(reason_resign,'') reason_resign, isnull(employee_id,0) employee_id,sno from experience"
                ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then
                    ' Rosters with their category and shift-group names. Both joins are inner, so
                    ' a roster whose category or shift group is missing does not appear.
                    SQL = "select distinct a.id,a.name,b.name as category_name,c.name as shift_grp_name,pattern_type,start_date,end_date,b.applicable_date,isnull(a.first_weekly_off,'') as first_weekly_off " & _
                          ",isnull(a.second_weekly_off,'') as second_weekly_off,isnull(on_days,'') as on_days,isnull(days_status,'') as days_status  from roster_master a inner join category_master_tra b on " & _
                          "a.category_id=b.id inner join emp_common_master c on c.tag_type='shiftgroup' " & _
                          "and c.id=a.shift_grp_id "
                ElseIf strMasterTag.ToUpper = "EMPCATEGORY_COMBO" Then
                    ' User 1 gets all categories; others only see categories granted under
                    ' master_tag CATEGORY.
                    If intCurrent_User = 1 Then
                        ' att_start_date returns only the day of month, with 1 when null via the
                        ' sentinel date. date_count counts distinct start dates over all of
                        ' category_master_tra, not just the rows returned.
                        SQL = "select distinct id,name,isnull(first_weekly_off,'None') as first_weekly_off,isnull(second_weekly_off,'') as second_weekly_off,day(isnull(att_start_date,'01/01/1900')) as att_start_date,(select count(distinct isnull(att_start_date,'01/01/1900')) from category_master_tra) as date_count from category_master_tra"
                    Else
                        ' The permission join filters the rows. The date_count subquery still
                        ' counts over the whole table, so it matches the admin query's value.
                        SQL = "select distinct a.id,name,isnull(a.first_weekly_off,'None') as first_weekly_off,isnull(a.second_weekly_off,'') as second_weekly_off,day(isnull(a.att_start_date,'01/01/1900')) as att_start_date,(select count(distinct isnull(att_start_date,'01/01/1900')) from category_master_tra) as date_count from category_master_tra a  inner join user_app_permission c on c.master_id = a.id and c.userid = " & intCurrent_User.ToString & " and c.master_tag='CATEGORY' "
                    End If

                ElseIf strMasterTag.ToUpper = "COMPMST" Then
                    ' Company list: user 1 sees all, others only companies granted under
                    ' master_tag company.
                    If intCurrent_User = 1 Then
                         ' Address parts are joined with spaces, and city, state, pin and country
                         ' each get a ", " or "- " prefix only when non-empty. Empty parts still
                         ' leave their space(1), so spacing can repeat. user_name shows Any when
                         ' the company has no linked login.
                         SQL = "select a.id,isnull(code,'') code, isnull(company_nm,'') company_nm,isnull(addressL1,'') + space(1) + isnull(addressL2,'') + space(1) + " & _
                             "case when datalength(city_nm)>0 then ', ' + isnull(city_nm,'') else '' end + space(1) + " & _
                             "case when datalength(state_nm)>0 then ', ' + isnull(state_nm,'') else '' end + space(1) + " & _
                             "case when datalength(pin_code)>0 then '- ' + isnull(pin_code,'') else '' end + space(1) + " & _
                             "case when datalength(country_nm)>0 then ', ' + isnull(country_nm,'') else '' end as address, " & _
                             "isnull(addressL1,'') addressL1,isnull(addressL2,'') addressL2,isnull(country_nm,'') country_nm,isnull(state_nm,'')state_nm,isnull(city_nm,'')city_nm,isnull(pin_code,'') pin_code, " & _
                             "isnull(phone_no,'')phone_no ,isnull(email_id,'') email_id,isnull(website,'')website,isnull(tin_no,'') tin_no, isnull(pan_no,'') pan_no, isnull(comp_tag,'') comp_tag, " & _
                             "isnull(user_id,0) user_id,isnull(pf_alwd,'') as pf_alwd,isnull(pf_no,'') as pf_no,isnull(pf_startfrom,'') as pf_startfrom,isnull(pf_office,'') as pf_office,isnull(esic_alwd,'') as esic_alwd,isnull(esic_no,'') as esic_no,isnull(esic_startfrom,'') as esic_startfrom,isnull(esic_office,'') as esic_office,ISNULL(a.emplr_name,'') as emplr_name,ISNULL(a.emplr_desig,'') as emplr_desig,ISNULL(a.emplr_addrs,'') as emplr_addrs,isnull(b.login_name,'Any') user_name  from company_detail a left outer join login_info b on a.user_id=b.id"

                    Else
                        ' Same columns as the admin query, restricted by the company permission
                        ' join for intCurrent_User.
                        SQL = "select a.id,isnull(code,'') code, isnull(company_nm,'') company_nm,isnull(addressL1,'') + space(1) + isnull(addressL2,'') + space(1) + " & _
                             "case when datalength(city_nm)>0 then ', ' + isnull(city_nm,'') else '' end + space(1) + " & _
                             "case when datalength(state_nm)>0 then ', ' + isnull(state_nm,'') else '' end + space(1) + " & _
                             "case when datalength(pin_code)>0 then '- ' + isnull(pin_code,'') else '' end + space(1) + " & _
                             "case when datalength(country_nm)>0 then ', ' + isnull(country_nm,'') else '' end as address, " & _
                             "isnull(addressL1,'') addressL1,isnull(addressL2,'') addressL2,isnull(country_nm,'') country_nm,isnull(state_nm,'')state_nm,isnull(city_nm,'')city_nm,isnull(pin_code,'') pin_code, " & _
                             "isnull(phone_no,'')phone_no ,isnull(email_id,'') email_id,isnull(website,'')website,isnull(tin_no,'') tin_no, isnull(pan_no,'') pan_no, isnull(comp_tag,'') comp_tag, " & _
                             "isnull(user_id,0) user_id,isnull(pf_alwd,'') as pf_alwd,isnull(pf_no,'') as pf_no,isnull(pf_startfrom,'') as pf_startfrom,isnull(pf_office,'') as pf_office,isnull(esic_alwd,'') as esic_alwd,isnull(esic_no,'') as esic_no,isnull(esic_startfrom,'') as esic_startfrom,isnull(esic_office,'') as esic_office,ISNULL(a.emplr_name,'') as emplr_name,ISNULL(a.emplr_desig,'') as emplr_desig,ISNULL(a.emplr_addrs,'') as emplr_addrs, isnull(b.login_name,'Any') user_name " & _
                              " from company_detail a left outer join login_info b on a.user_id=b.id    inner join user_app_permission c on (c.master_id = a.id and c.userid = " & intCurrent_User.ToString & " and c.master_tag='company')"
                    End If

                ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then
                    ' Leave groups with the sentinel date substituted for missing start_month and
                    ' year_start_month.
                    SQL = "select distinct isnull(id,0) id, isnull(group_name,'') group_name, isnull(remarks,'') remarks,isnull(start_month,'01/01/1900') as start_month,isnull(year_start_month,'01/01/1900') as year_start_month from leavegroup_master"
                ElseIf strMasterTag.ToUpper = "LEAVE_GROUP_ID" Then
                    ' The join condition 1=2 is never true, so this returns no rows. The filled
                    ' table still has a leave_type column plus every leavegroup_master column.
                    SQL = "select b.disp_name as leave_type,a.* from leavegroup_master a inner join emp_common_master b on a.id=b.id and 1=2"

                ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then
                    ' holiday_date is formatted dd/mm/yyyy (style 103) for display. Ordering uses
                    ' the raw date aliased h_date, so the text format does not affect the sort.
                    SQL = "select isnull(id,0) id, isnull(name,'') name, convert(varchar(10),isnull(date,'01/01/1900'),103) holiday_date, datename(dw,date) holiday_day, isnull(category,'') category, isnull(remarks,'') remarks,year(date) as holiday_year,date as h_date " & _
                        "from holiday_master order by h_date"

                ElseIf strMasterTag.ToUpper = "HOLIDAYGROUP" Then
                    ' Holiday groups; distinct collapses repeated id, name and remarks
                    ' combinations.
                    SQL = "select distinct isnull(id,0) id, isnull(group_name,'') group_name, isnull(remarks,'') remarks from holidaygroup_master"
                ElseIf strMasterTag.ToUpper = "HOLIDAY_GROUP_ID" Then
                    ' Here intEmpId carries a year number, not an employee id. Every holiday in
                    ' that year is listed with chk 0; the left join and distinct keep holidays
                    ' that belong to no group.
                    SQL = "select distinct 0 id, isnull(a.id,0) holiday_id, 0 as chk, isnull(a.name,'') name, isnull(a.date,'01/01/1900') holiday_date,datename(dw,a.date) holiday_day, isnull(a.category,'') category " & _
                        "from holiday_master a left outer join holidaygroup_master b on a.id=b.holiday_id where year(a.date)=" & intEmpId & " order by holiday_date"

                ElseIf strMasterTag.ToUpper = "CATEGORY" Then
                    ' Categories with defaults: None for weekly offs, the sentinel date for
                    ' missing dates, and 0 for probation_month.
                    SQL = "select distinct isnull(id,0) id,isnull(name,'') name, isnull(applicable_date,'01/01/1900') applicable_date, isnull(first_weekly_off,'None') first_weekly_off, isnull(second_weekly_off,'None') second_weekly_off, isnull(remarks,'') remarks,isnull(att_start_date,'01/01/1900') as att_start_date,ISNULL(probation_month,0) as probation_month from category_master_tra "
                ElseIf strMasterTag.ToUpper = "CATEGORY_ID" Then
                    ' rule_id is filled from disp_pos, not from id, so the caller keys rules by
                    ' display position.
                    SQL = "select isnull(id,0) id,isnull(disp_pos,0) disp_pos, isnull(disp_pos,0) rule_id, isnull(applied,0) applied, isnull(name,'') as rule_name,isnull(time_value,0) time_value, isnull(deduct_value,'') deduct_value from category_rules order by disp_pos"
                ElseIf strMasterTag.ToUpper = "USER" Then
                    ' The union adds a synthetic Any row with id 0, so callers can offer a
                    ' no-specific-user choice. UNION also removes duplicate rows.
                    SQL = "select isnull(id,0) id, isnull(login_name,'') login_name,isnull(user_password,'') user_password from login_info union select 0 as id, 'Any' as login_name,'' as user_password"
                ElseIf strMasterTag.ToUpper = "ONDUTY_ENTRY" Or strMasterTag.ToUpper = "EMP_REIMBURSE" Then
                    ' Two tags share one procedure, which receives only the current user id.
                    SQL = "exec SP_Onduty_Emp " & intCurrent_User.ToString & ""
                ElseIf strMasterTag.ToUpper = "COMP_RULES" Then
                    ' Company rules except id 1, each starting unchecked with value 'No' for the
                    ' caller to edit.
                    SQL = "select 0 as chk, id,disp_pos,isnull(name,'') name, 'No' value from company_rules where id>1 order by disp_pos"


                ElseIf strMasterTag.ToUpper = "SELECT_COMPANY" Then
                    ' Company picker with every row pre-checked (chk 1), limited by company
                    ' permissions for users other than 1.
                    If intCurrent_User = 1 Then
                        SQL = "select distinct 1 as chk, isnull(a.company_nm,'') company_nm, isnull(a.id,0) id from company_detail a"
                    Else
                        SQL = "select distinct 1 as chk, isnull(a.company_nm,'') company_nm, isnull(a.id,0) id from company_detail a " & _
                                "inner join user_app_permission c on (c.master_id = a.id and c.userid = " & intCurrent_User.ToString & " and c.master_tag='company')"
                    End If

                ElseIf strMasterTag.ToUpper = "SELECT_BRANCH" Then
                    ' Branch picker, pre-checked, limited by branch permissions for users other
                    ' than 1.
                    If intCurrent_User = 1 Then
                        SQL = "select 1 as chk, isnull(name,'') name, isnull(id,0) id from branch_master"
                    Else
                        SQL = "select 1 as chk, isnull(a.name,'') name, isnull(a.id,0) id from branch_master a  " & _
                                "inner join user_app_permission e on e.master_id = a.id and e.userid = " & intCurrent_User.ToString & " and e.master_tag='branch'"
                    End If


                ElseIf strMasterTag.ToUpper = "SELECT_DEPARTMENT" Or strMasterTag.ToUpper = "SELECT_SHIFTGROUP" Or strMasterTag.ToUpper = "SELECT_DESIGNATION" Or strMasterTag.ToUpper = "SELECT_GRADE" Or strMasterTag.ToUpper = "SELECT_BLOODGROUP" Or strMasterTag = "SELECT_NATIONALITY" Or strMasterTag = "SELECT_RELIGION" Or strMasterTag = "SELECT_SOCIALSTATUS" Then
                    ' strMasterTag is overwritten with the base tag, e.g. SELECT_GRADE becomes
                    ' GRADE. Because it is a class member, the rewritten value is still there
                    ' after the method returns, and the next call on the same object uses it.
                    If strMasterTag.ToUpper = "SELECT_SHIFTGROUP" Then
                        strMasterTag = "SHIFTGROUP"
                    ElseIf strMasterTag.ToUpper = "SELECT_DESIGNATION" Then
                        strMasterTag = "DESIGNATION"
                    ElseIf strMasterTag.ToUpper = "SELECT_GRADE" Then
                        strMasterTag = "GRADE"
                    ElseIf strMasterTag.ToUpper = "SELECT_BLOODGROUP" Then
                        strMasterTag = "BLOODGROUP"
                    ElseIf strMasterTag.ToUpper = "SELECT_NATIONALITY" Then
                        strMasterTag = "NATIONALITY"
                    ElseIf strMasterTag.ToUpper = "SELECT_RELIGION" Then
                        strMasterTag = "RELIGION"
                    ElseIf strMasterTag.ToUpper = "SELECT_SOCIALSTATUS" Then
                        strMasterTag = "SOCIALSTATUS"
                    Else
                        ' Every case not matched above is SELECT_DEPARTMENT, so it maps to
                        ' DEPARTMENT.
                        strMasterTag = "DEPARTMENT"
                    End If
                    ' This test uses the rewritten tag. SELECT_DEPARTMENT and SELECT_DESIGNATION
                    ' are therefore permission-filtered for users above 1, just like the plain
                    ' DEPARTMENT and DESIGNATION tags.
                    If intCurrent_User > 1 And (strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION") Then
                        SQL = "select 1 as chk, isnull(a.name,'') name, isnull(a.id,0) id " & _
                              " from emp_common_master a" & _
                              " inner join user_app_permission c on (c.master_id = a.id and c.userid = " & intCurrent_User.ToString & " and c.master_tag='" & strMasterTag & "' )"
                        ' The tag filter is appended after the join so only the rewritten master
                        ' type is returned.
                        SQL = SQL & " where a.tag_type='" & strMasterTag & "'"
                    Else
                        ' Other picker lists, and users 0 or 1, read every row of the rewritten
                        ' tag type, pre-checked.
                        SQL = "select 1 as chk, isnull(name,'') name, isnull(id,0) id " & _
                            " from emp_common_master where tag_type='" & strMasterTag & "'"
                    End If
                ElseIf strMasterTag.ToUpper = "REP_EMP_LIST" Then
                    ' intEmpId is used as a report selector. 101, 102, 103 and 104 pass ESIC, PF,
                    ' LOAN and PT as the second procedure argument; any other value calls the
                    ' procedure with the user id only.
                    If intEmpId = 101 Then 'ESIC
                        SQL = "exec [SP_Employee_Report] " & intCurrent_User.ToString & ",'ESIC' "
                    ElseIf intEmpId = 102 Then 'PF
                        SQL = "exec [SP_Employee_Report] " & intCurrent_User.ToString & ",'PF' "
                    ElseIf intEmpId = 103 Then 'Loan
                        SQL = "exec [SP_Employee_Report] " & intCurrent_User.ToString & ",'LOAN'"
                    ElseIf intEmpId = 104 Then 'PT
                        SQL = "exec [SP_Employee_Report] " & intCurrent_User.ToString & ",'PT'"
                    Else
                        SQL = "exec [SP_Employee_Report] " & intCurrent_User.ToString & " "
                    End If

                ElseIf strMasterTag.ToUpper = "IMPORT" Then
                    ' Import procedure for SQL Server. The ACCESS path handles IMPORT through
                    ' SP_Imports instead.
                    SQL = "exec SP_Imports"

                ElseIf strMasterTag.ToUpper = "IMPDEVEMP" Then
                    SQL = "exec SP_ImpDevEmployee"

                ElseIf strMasterTag.ToUpper = "FILL_COMBO_ROSTER" Then
                    ' Roster combo rows with start and end dates pre-formatted as dd/mm/yyyy. The
                    ' inner joins drop rosters lacking a category or shift group.
                    SQL = "select distinct a.id,a.name,isnull(a.category_id,0)category_id,isnull(a.shift_grp_id,0) shift_grp_id,convert(varchar(10),start_date,103) as start_date,convert(varchar(10),end_date,103) as end_date from roster_master a inner join category_master_tra b on " & _
                          "a.category_id=b.id inner join emp_common_master c on c.tag_type='shiftgroup' and c.id=a.shift_grp_id"
                    ' Fill employee allowance
                ElseIf strMasterTag.ToUpper = "FILL_EMPALW" Then
                    ' month_date is the first day of the current month: DATEADD subtracts DAY()-1
                    ' days, so day 17 minus 16 days gives day 1, and style 101 drops the time.
                    ' intEmpId is placed in every row as employee_id, and earning amounts come
                    ' from paygroup_master row id 1.
                    SQL = "select cast(CONVERT(VARCHAR(10),DATEADD(dd,-(DAY(GETDATE())-1),GETDATE()),101) as datetime) AS month_date," _
                  & intEmpId & "  as employee_id,a.id as alw_id,a.name as alw_name,a.tag_type as alw_nature,a.calculation_base as calc_type,b.amount  as alw_amount,0 as alw_value from allowance_master a right join paygroup_master b on a.id=b.alw_id  " _
                  & " where a.tag_type='E' and b.id=1"
                ElseIf strMasterTag.ToUpper = "FILL_EMPDED" Then
                    ' Deduction rows for intEmpId. The employee's emp_pf_tra row is left-joined
                    ' onto every deduction, but only the deduction named EPF takes ac01 plus
                    ' emplr_contr_ac01 as its amount; the rest get 0.
                    SQL = "select cast(CONVERT(VARCHAR(10),DATEADD(dd,-(DAY(GETDATE())-1),GETDATE()),101) as datetime) AS month_date," _
                              & "" & intEmpId & " as employee_id,id as alw_id,name as alw_name,tag_type as alw_nature" _
                              & ",calculation_base as calc_type,calculation_style," _
                              & "alw_amount=case when name='EPF' then isnull((b.ac01+b.emplr_contr_ac01),0) else 0 end" _
                              & ",0 as alw_value from allowance_master left join emp_pf_tra b on b.emp_id='" _
                              & intEmpId & "'  where tag_type='D'"

                ElseIf strMasterTag.ToUpper = "PRINT_OPTION" Then
                    ' Print field choices come from the column metadata of View_EmpInfo_Report,
                    ' picked by ordinal position. Adding or reordering columns in that view
                    ' changes which fields appear.
                    SQL = "select 0 as chk,column_name as field_name,ordinal_position as disp_pos from information_schema.columns where table_name = 'View_EmpInfo_Report' and ordinal_position in (1,2,3,4,5,6,7,8,9,10,11,12,17,18,19,20,21,22,23,24,26,27,31,32,33,34,35,38,39,46)"

                ElseIf strMasterTag.ToUpper = "SELECT_SHIFT" Then
                    ' Each shift is paired with the shift group it is assigned to in
                    ' grp_master_assign (tag SHIFTGROUPDTL). A shift in two groups therefore
                    ' appears once per group. Times are cut to HH:MM.
                    SQL = "select distinct 1 chk,isnull(a.name,'') shift_name,convert(varchar(5),isnull(a.shift_start,'01/01/1900 00:00:000'),108) as shift_start,convert(varchar(5),isnull(a.shift_end,'01/01/1900 00:00:00'),108) as shift_end,isnull(c.name,'') shift_group, a.id,isnull(b.grp_id,0) as grp_id  from shift_master a inner join  grp_master_assign b  on a.id=b.master_id and " & _
                          " b.tag_type='SHIFTGROUPDTL' inner join emp_common_master c on b.grp_id=c.id and c.tag_type='SHIFTGROUP'"
                ElseIf strMasterTag.ToUpper = "SELECT_DEVICE" Then
                    ' dev_code is returned under the alias dev_id, and the ordering uses that
                    ' alias.
                    SQL = "select isnull(dev_name,'') dev_name, isnull(dev_code,'') dev_id from device_info order by dev_id"
                ElseIf strMasterTag.ToUpper = "LEAVEREP" Then
                    ' Distinct leave-type display names, sorted by name.
                    SQL = "select  distinct disp_name ,id from emp_common_master where tag_type='leavetype' order by disp_name"
                ElseIf strMasterTag.ToUpper = "SHIFTGROUPBYDATE" Then
                    ' Only shift groups that have members in grp_master_assign and are used by at
                    ' least one roster are listed.
                    SQL = "Select distinct isnull(a.id,0) as id, isnull(a.name,'') as name, isnull(disp_name,'') as disp_name from emp_common_master a inner join  grp_master_assign b on a.id=b.grp_id and a.tag_type='SHIFTGROUP'  inner join roster_master c on c.shift_grp_id = a.id"

                ElseIf strMasterTag.ToUpper = "EMPINROSTER" Then
                    ' intEmpId is a roster id here. row_num gives numeric employee codes 50
                    ' leading zeros and keeps the right 49 characters, so '7' sorts before '12'.
                    ' Non-numeric codes are only cut to 49 characters.
                    SQL = "select distinct 0 as chk, a.employee_id,a.employee_code,cast(a.card_no as int) as card_no,isnull(a.employee_fname,'') + ' ' + isnull(a.employee_lname,'') [Employee Name],a.gender,convert(varchar(10),a.join_date,103) [Joining Date],convert(varchar(10),a.left_date,103) [Left Date], " & _
                          "a.department_id, a.designation_id, a.grade_id, a.branch_id, a.comp_id,category_id,(Case When IsNumeric(a.employee_code)=1 then Right(Replicate('0',50)+a.employee_code,49) else Left(a.employee_code + Replicate('',50),49) end) as row_num from employees a " & _
                          "inner join emp_shift_schedule b on (b.employee_id =  a.employee_id  and roster_id=" & intEmpId.ToString & ")" & _
                          " order by row_num"
                ElseIf strMasterTag.ToUpper = "NOTEMPINROSTER" Then
                    ' Candidates for the roster given by intEmpId. An employee qualifies by
                    ' matching category and shift group, joining before the roster ends, still
                    ' having the sentinel left_date, and having no emp_shift_schedule row inside
                    ' the roster's date range.
                    SQL = "select distinct 0 as chk, a.employee_id,a.employee_code,cast(a.card_no as int) as card_no,isnull(a.employee_fname,'') + ' ' + isnull(a.employee_lname,'') [Employee Name],a.gender,convert(varchar(10),a.join_date,103) [Joining Date],convert(varchar(10),a.left_date,103) [Left Date], " & _
                        "a.department_id, a.designation_id, a.grade_id, a.branch_id, a.comp_id,a.category_id,(Case When IsNumeric(a.employee_code)=1 then Right(Replicate('0',50)+a.employee_code,49) else Left(a.employee_code + Replicate('',50),49) end) as row_num from employees a " & _
                        "inner join roster_master b on  (a.category_id=b.category_id and a.shift_groupid=b.shift_grp_id)  where b.id=" & intEmpId.ToString & " and (a.join_date<b.end_date and left_date='1900-01-01')" & _
                        " and  not exists (select distinct p.employee_id from emp_shift_schedule p where p.employee_id=a.employee_id and p.month_date between b.start_date "
                    ' Closes the NOT EXISTS subquery begun on the previous statement. The two
                    ' statements must stay in this order for the SQL to parse.
                    SQL = SQL & "and b.end_date  ) order by row_num"
                ElseIf strMasterTag.ToUpper = "FRMBACKUPFINGRE" Then
                    ' Device list with the branch name shown as Dev_Location. The raw location id
                    ' is kept as Branch_id, and only devices whose location matches a branch are
                    ' returned.
                    SQL = "select 0 as chk, Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,Dev_Direction,Dev_ConType,Brand,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,Dev_Location as Branch_id,Product,server_ip,UniqueId,BIndex,IsCloud,dev_sno from Device_info a inner join branch_master b on a.Dev_Location=b.id Order by Dev_Name"
                ElseIf strMasterTag.ToUpper = "DEVPUNCHDOWN" Then
                    ' Same columns as the backup list but leaves out devices whose BIndex is 8.
                    SQL = "select 0 as chk, Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,Dev_Direction,Dev_ConType,Brand,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,Dev_Location as Branch_id,Product,server_ip,UniqueId,BIndex,IsCloud,dev_sno from Device_info a inner join branch_master b on a.Dev_Location=b.id and BIndex<>8 Order by Dev_Name"

                ElseIf strMasterTag.ToUpper = "HOLIDAY_YEAR" Then
                    ' Distinct holiday years, newest first.
                    SQL = "select distinct year(date) as holiday_year from holiday_master order by holiday_year desc"

                ElseIf strMasterTag.ToUpper = "SELECT_USER" Then
                    ' Logins with id above 1 that have no permission rows yet, so the picker
                    ' offers only users who are not already configured.
                    SQL = "select distinct 0 as chk, isnull(login_name,'') name, isnull(id,0) id from Login_info where id>1 and id not in (select distinct userid from user_app_permission)"
                ElseIf strMasterTag.ToUpper = "SELECT_CATEGORY" Then
                    SQL = "select distinct 1 as chk, isnull(name,'') name, isnull(id,0) id from category_master_tra"

                ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then
                    ' Users who already have permission rows, one row per user and login name.
                    SQL = "select distinct a.userid,b.login_name from user_app_permission a inner join login_info b on a.userid=b.id"
                ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                    SQL = "select id,name,convert(varchar(10),from_date,103) as from_date,convert(varchar(10),to_date,103) as to_date,template_details,remarks from Template_Master"
                ElseIf strMasterTag.ToUpper = "SELECT_MEMO" Then
                    SQL = "select 1 as chk, isnull(name,'') name, isnull(id,0) id  from template_master"

                ElseIf strMasterTag.ToUpper = "BULK_UPDATE_EMP_LIST" Then
                    SQL = "select distinct 1 as chk, isnull(a.employee_code,'') [Employee Code],ISNULL(a.card_no,'')[Card No],isnull(a.employee_fname,'') + space(1) + isnull(a.employee_lname,'') [Employee Name], isnull(a.father_fname,'') + space(1) + isnull(a.father_lname,'') [Father Name], isnull(b.name,'') [Branch], isnull(c.name,'') [Department], " & _
                        "isnull(d.name,'') [Designation],ISNULL(e.name,'') [Grade],  convert(varchar(10),a.birth_date,103) [Birth Date], convert(varchar(10),a.join_date,103) [Joining Date], " & _
                        "a.gender as [Gender], isnull(employment_type,'') [Employment Type],ISNULL(a.employee_id,'') employee_id, ISNULL(a.branch_id,'') branch_id,ISNULL(a.department_id,'') department_id, " & _
                        "ISNULL(a.left_date,'') [Left Date],ISNULL(a.comp_id,'') comp_id,ISNULL(a.designation_id,'') designation_id,ISNULL(a.grade_id,'') grade_id from employees a left outer join branch_master b on a.branch_id = b.id left outer join emp_common_master c on " & _
                        "a.department_id = c.id left outer join emp_common_master d on a.designation_id = d.id " & _
                        "left outer join emp_common_master e on a.grade_id=e.id left outer join company_detail f on a.comp_id=f.id"

                ElseIf strMasterTag.ToUpper = "SELECT_EMPLOYEE_GROUP" Then
                    SQL = "select distinct isnull(name ,'') name,isnull(id,'')id from category_master_tra"
                ElseIf strMasterTag.ToUpper = "SELECT_HOLIDAYGROUP" Then
                    SQL = "select isnull(group_name,'') name ,isnull(id,'') id from holidaygroup_master group by group_name,id having id>0 "
                ElseIf strMasterTag.ToUpper = "CHECK_DATES" Then
                    ' All date fields of the single employee given by intEmpId, for the caller's
                    ' date checks.
                    SQL = "select employee_code,birth_date ,join_date,confirm_date,resig_date,retire_date,Marriage_Date,left_date  from employees where employee_id = " & intEmpId
                ElseIf strMasterTag.ToUpper = "REPORTGROUPCONFIG" Then
                    SQL = "select id,name,shortname,reportconfig_id,empconfig_id,withdate,tag_type from ReportGroupMain order by name"
                ElseIf strMasterTag.ToUpper = "EMAILCONFIQ" Then
                    SQL = "SELECT [id],[sender],[mformat],[host],[username],[password],[fromAdress],[smtp_server],[smtp_port],[is_default] FROM EmailSetup"
                ElseIf strMasterTag.ToUpper = "SCHEDULER" Then
                    ' type SMSEMAIL is shown as 'SMS & Email'; other types are shown as stored.
                    SQL = "SELECT distinct id,short_name,name,case when type='SMSEMAIL' then 'SMS & Email' else type end as type FROM scheduler_master order by type"
                ElseIf strMasterTag.ToUpper = "REPORTCONFIGTRA" Then
                    SQL = "select distinct report_groupid,name,shortname,weekdayno,tag_type,filterby,leavetype,groupby,attdevice,punchstatus,punchfrom from Report_Group_Tra order by name"
                ElseIf strMasterTag.ToUpper = "REPORTTRANS" Then
                    ' Report groups with an unchecked chk column for selection grids.
                    SQL = "select distinct report_groupid,name,shortname,0 as chk from Report_Group_Tra order by name"
                ElseIf strMasterTag.ToUpper = "REPORTEMPTRANS" Then
                    SQL = "select distinct id,name,shortname,0 as chk from ReportGroupEmpRelation order by name"
                ElseIf strMasterTag.ToUpper = "REPORTGROUPEMP" Then
                    SQL = "select distinct id,name,shortname from ReportGroupEmpRelation order by name"
                ElseIf strMasterTag.ToUpper = "APP_RULES" Then
                    ' chk is filled from the applied flag, so the grid opens with each rule's
                    ' current state.
                    SQL = "select applied as chk,id,disp_pos,name,value from App_Config order by disp_pos"
                ElseIf strMasterTag.ToUpper = "EMPMSTT" Then
                    ' Employee list through a procedure that takes no parameters, so it is not
                    ' filtered by user.
                    SQL = "exec spp_getEmployeeeOnWorking"
                ElseIf strMasterTag.ToUpper = "USERAPPROVER" Then
                    ' Logins not yet in tbl_approvelmaster, with employee code and name added when
                    ' the login is linked to an employee.
                    SQL = "select a.id,isnull(b.employee_code,'') as employee_code,isnull(b.card_no,'') as card_no,isnull(a.login_name,'') as login_name,isnull((b.employee_fname + ' ' + ISNULL (b.employee_lname ,'')),'') as Employee_Name   from  Login_info a left outer join employees b on a.emp_id =b.employee_id where a.id not in (select emp_userid from tbl_approvelmaster) order by login_name"

                ElseIf strMasterTag.ToUpper = "APPROVER" Then
                    ' APPROVER and APPROVELMASTER_INFO run the same procedure and return the same
                    ' data.
                    SQL = "exec Spp_GetInfoApprovelMaster"
                ElseIf strMasterTag.ToUpper = "APPROVELMASTER_INFO" Then
                    SQL = "exec Spp_GetInfoApprovelMaster"

                ElseIf strMasterTag.ToUpper = "GETEMPINFO" Then
                    SQL = "exec spp_Employeeinfo"
                ElseIf strMasterTag.ToUpper = "SMSCONFIQ" Then
                    SQL = "SELECT [id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[Authentication_tag],[sms_body],[remarks] FROM tbl_SmsSetup"
                ElseIf strMasterTag.ToUpper = "TEMPLATE" Then
                    SQL = "select id,name,short_name,Process_name,Template_tag,Process_tag,mailheader,remarks from tbl_TemplateConfig"
                ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                    SQL = "select id,name,short_name,api,message,remarks from tbl_sms_api"
                ElseIf strMasterTag.ToUpper = "APIGRID" Then
                    ' Field rows for the SMS API master whose id is passed in intEmpId.
                    SQL = "select mst_id,field_name ,field_value ,is_fixed,tag from tbl_smsapi_tran where mst_id= " & intEmpId & " "
                ElseIf strMasterTag.ToUpper = "FIELDSAMPLE" Then
                    SQL = "Exec SP_TemplateFldView"
                ElseIf strMasterTag.ToUpper = "CUSTOM_REPORT" Then
                    ' One row per distinct report_type, each with id 0.
                    SQL = "select distinct 0 as id, report_type from tbl_ReportTemplate"
                ElseIf strMasterTag.ToUpper = "REPORTTEMPLATE" Then
                    SQL = "select * from tbl_ReportTemplate"
                ElseIf strMasterTag.ToUpper = "LEAVEREP" Then
                    SQL = "select  distinct disp_name ,id from emp_common_master where tag_type='leavetype' order by disp_name"
                ElseIf strMasterTag.ToUpper = "TEAM_MEMBER_INFO" Then
                    SQL = "exec spp_Employeeinfo_Win"
                ElseIf strMasterTag.ToUpper = "EMPLEAVEFORWARD" Then
                    SQL = "exec [SP_EmpLeaveForward]"
                ElseIf strMasterTag.ToUpper = "SELECT_LEAVEGROUP" Then
                    SQL = "Exec uspGetLeaveGroup"

                ElseIf strMasterTag.ToUpper = "MASTER_LOG" Then
                    ' Audit log rows joined to their field-level changes and to the user who made
                    ' them. A transaction with several changed fields yields several rows.
                    SQL = "select isnull(a.tran_date,'') as [Transaction Date], isnull(a.button_name,'') as [Master Name], isnull(a.tran_type,'') as [Action], isnull(b.field_set,'') as [Field], " & _
                          "isnull(b.prev_set_value,'') as [Previous Value], isnull(b.curr_set_value,'') as [Current Value], isnull(c.login_name,'') as [Done By], isnull(a.[status],'') as [Status] from tbl_log_detail a " & _
                          "left outer join tbl_log_detail_tran b  on a.tran_id = b.tran_id " & _
                          "left outer join login_info c on a.[user_id] = c.id"
                ElseIf strMasterTag.ToUpper = "SELECT_MASTER" Then
                    ' An All row plus each distinct button_name with ampersands removed and
                    ' leading spaces trimmed, for a master-name filter.
                    SQL = "select 'All' as Master from tbl_log_detail union Select distinct ltrim(replace(button_name,'&','')) as Master from tbl_log_detail"
                ElseIf strMasterTag.ToUpper = "SELECT_ALL_USERID" Then
                    SQL = "select distinct [user_id] as id from tbl_log_detail"
                ElseIf strMasterTag.ToUpper = "LOG_USER" Then
                    SQL = "select distinct isnull(a.login_name,'') as UserName, isnull(a.id,'') as id from login_info a inner join tbl_log_detail b on a.id = b.[user_id]"
                ElseIf strMasterTag.ToUpper = "SELECT_USERID" Then
                    SQL = "select distinct isnull([user_id],0) as id from tbl_log_detail"
                ElseIf strMasterTag.ToUpper = "COUNT_IMPORT" Then
                    ' Exactly two rows, one counting employees (tag EMP) and one counting
                    ' tmpImport (tag IMPORT). The different tags stop UNION from merging them when
                    ' the counts are equal.
                    SQL = "select count(*) as cnt, 'EMP' as tag from employees union select count(*), 'IMPORT' from tmpImport"

                ElseIf strMasterTag.ToUpper = "CATEGORY_PROCESS" Then
                    ' intEmpId is a category id here; returns the employees in that category.
                    SQL = "select distinct employee_id from employees where category_id=" & intEmpId & "  "

                ElseIf strMasterTag.ToUpper = "LEAVEGROUP_PROCESS" Then
                    ' intEmpId is a leave-group id. For each employee in it, returns the
                    ' employee's category and the latest start day of month among that category's
                    ' rows. Only groups with at least one applied rule return rows.
                    SQL = "select b.employee_id,a.id as category_id,max(day(att_start_date)) as start_day from category_master_tra a inner join employees b on a.id=b.category_id inner join leavegroup_master_rules c on b.leave_group=c.leave_group where b.leave_group=" & intEmpId & " and c.applied=1 group by a.id,b.employee_id"
                ElseIf strMasterTag.ToUpper = "EMP_SHIFTID" Then
                    ' The employee's assigned shift and its start and end times. No row comes back
                    ' when shift_id matches no shift.
                    SQL = "select a.shift_id,b.shift_start,b.shift_end from employees a inner join shift_master b on b.id=a.shift_id and employee_id=" & intEmpId & ""
                ElseIf strMasterTag.ToUpper = "EMP_KYC" Then
                    ' KYC rows for the employee. A missing doc_image becomes an empty binary value
                    ' (0x) instead of NULL.
                    SQL = "select emp_id,ISNULL(doc_type,'') as doc_type,isnull(doc_no,'') as doc_no,ISNULL(name_on_doc,'') as name_on_doc,ISNULL(ifsc_kyc,'') as ifsc_kyc,ISNULL(expiry_dt,'') as expiry_dt,ISNULL(edu_qual,'') as edu_qual,ISNULL(is_handicap,0) as is_handicap,ISNULL(handicap_type,'') as handicap_type,ISNULL(is_intl_wrkr,'') as is_intl_wrkr,ISNULL(doc_image,0x) as doc_image from emp_Kyc where emp_id='" & intEmpId & "' "
                ElseIf strMasterTag.ToUpper = "BANKMST" Then
                    ' Bank masters. country_id, state_id and city_id again hold resolved names,
                    ' not ids.
                    SQL = "Select isnull(a.id,0) as id, isnull(bank_name,'') as bank_name, isnull(disp_name,'') disp_name, isnull(ifsc_code,'') as ifsc_code,isnull(account_no,'') account_no,isnull(bank_add,'') bank_add,isnull(d.name,'') country_id,isnull(c.name,'') state_id,isnull(b.name,'') city_id,isnull(a.pin_code,'') pin_code,isnull(bank_phone_no,'') bank_phone_no,isnull(bank_email,'') bank_email,isnull(bank_website,'') bank_website,isnull(contact_name,'') contact_name,isnull(contact_add,'') contact_add,isnull(contact_mobile_no,'') contact_mobile_no,isnull(contact_email,'') contact_email,isnull(a.remarks,'') remarks,ISNULL(a.is_active,'') is_active,ISNULL(a.cdate,'') cdate,ISNULL(a.mdate,'') mdate,ISNULL(a.cuser,'') cuser,ISNULL(a.muser,'') muser from Bank_Master a " & _
                          "left outer join country_state_city b on a.city_id=b.id and b.tag_type='city' " & _
                          "left outer join country_state_city c on a.state_id=c.id and c.tag_type='state' " & _
                          "left outer join country_state_city d on a.country_id=d.id and d.tag_type='country' "
                ElseIf strMasterTag.ToUpper = "PAYGRPMST" Then
                    ' Pay groups. is_calday, is_fixed and fixed_days are returned as stored,
                    ' without defaults.
                    SQL = "Select distinct isnull(id,0) as id,isnull(grp_name,'') as grp_name,isnull(app_date,'') app_date,is_calday,is_fixed,fixed_days,isnull(remarks,'') remarks,isnull(is_active,'') is_active from paygroup_master "
                ElseIf strMasterTag.ToUpper = "PAYGRPMST_FILL_GRID" Then
                    ' Pay-group grid rows come from a procedure keyed by the pay-group id in
                    ' intEmpId.
                    SQL = "exec Sp_payGroupGridFill " & intEmpId & ""

                ElseIf strMasterTag.ToUpper = "SLABMST" Then
                    ' Slab masters with the date_apply of their SLAB detail rows. A slab with
                    ' several detail rows appears once per distinct date_apply because of
                    ' distinct.
                    SQL = "Select distinct isnull(a.id,0) as id, isnull(a.name,'') as name,isnull(a.max_amt,'') max_amt,isnull(a.calc_mode,'') calc_mode,isnull(a.calc_type,'') calc_type,isnull(a.ded_type,'') ded_type,isnull(a.formula_txt,'') formula_txt,isnull(a.formula_id,'') formula_id,isnull(a.remarks,'') remarks,ISNULL(a.is_active,'') is_active,ISNULL(a.cdate,'') cdate,ISNULL(a.mdate,'') mdate,ISNULL(a.cuser,'') cuser,ISNULL(a.muser,'') muser,isnull(b.date_apply ,'') as date_apply from slab_master as a left join slab_master_tra as b on a.id=b.master_id and b.master_tag='SLAB'"
                ElseIf strMasterTag.ToUpper = "SLABMST_SLAB_RANGE" Then
                    ' Slab range rows for the slab id in intEmpId.
                    SQL = "select * from slab_master_tra where master_id  = " & intEmpId & " and master_tag='SLAB'"

                ElseIf strMasterTag.ToUpper = "NOMINATION_FILL_GRID" Then
                    ' Nomination rows for the employee. Two address sets, suffixed _n and _g, are
                    ' each resolved through their own city, state and country joins.
                    ' relationship_id is returned as the relationship name from emp_common_master.
                    SQL = "Select sno,isnull(a.emp_id,0) as emp_id, isnull(a.app_date,'') as app_date, isnull(name_n,'') name_n, isnull(a.gender_n,'') as gender_n,isnull(a.dob,'') dob" & _
                          ",isnull(h.name,'') relationship_id,isnull(add_n,'') add_n,isnull(d.name,'') country_id_n,isnull(c.name,'') state_id_n" & _
                          ",isnull(b.name,'') city_id_n,isnull(a.pin_code_n,'') pin_code_n,isnull(a.phone_no_n,'') phone_no_n" & _
                          ",isnull(a.email_n,'') email_n,isnull(a.status,'') status,isnull(a.name_g,'') name_g,isnull(a.gender_g,'') gender_g" & _
                          ",isnull(a.add_g,'') add_g,isnull(g.name,'') country_id_g,isnull(f.name,'') state_id_g,isnull(e.name,'') city_id_g" & _
                          ",isnull(a.pin_code_g,'') pin_code_g,isnull(a.phone_no_g,'') phone_no_g,isnull(a.email_g,'') email_g" & _
                          ",isnull(a.is_pf,'') is_pf,isnull(a.pf_per,0) pf_per,isnull(a.is_esic,'') is_esic,isnull(a.esic_per,0) esic_per" & _
                          ",isnull(a.is_pension,'') is_pension,isnull(a.pension_per,0) pension_per,ISNULL(a.is_active,'') is_active" & _
                          ",ISNULL(a.cdate,'') cdate,ISNULL(a.mdate,'') mdate,ISNULL(a.cuser,'') cuser,ISNULL(a.muser,'') muser" & _
                          ",isnull(a.remarks,'') remarks,ISNULL(a.is_nominee,'') is_nominee" & _
                          " from emp_nomination a" & _
                          " left outer join country_state_city b on a.city_id_n=b.id and b.tag_type='city'" & _
                          " left outer join country_state_city c on a.state_id_n=c.id and c.tag_type='state'" & _
                          " left outer join country_state_city d on a.country_id_n=d.id and d.tag_type='country'" & _
                          " left outer join country_state_city e on a.city_id_g=e.id and e.tag_type='city'" & _
                          " left outer join country_state_city f on a.state_id_g=f.id and f.tag_type='state'" & _
                          " left outer join country_state_city g on a.country_id_g=g.id and g.tag_type='country'" & _
                          " left outer join emp_common_master h on a.relationship_id=h.id" & _
                          " where a.emp_id='" & intEmpId & "' "
                ElseIf strMasterTag.ToUpper = "SELECT_EMPGRP" Then
                    ' Employee-group picker read from category_master, pre-checked and sorted by
                    ' name.
                    SQL = "select distinct 1 as chk ,ISNULL(name,'') as name,id from category_master order by name"
                ElseIf strMasterTag.ToUpper = "SELECT_PAYGRP" Then
                    SQL = "select distinct 1 as chk ,ISNULL(grp_name,'') as name,id from paygroup_master order by name"

                ElseIf strMasterTag.ToUpper = "SELECT_ALWMST" Then
                    ' tag_type is shown as Earning or Deduction. Sorting by it descending puts
                    ' earnings before deductions, then by disp_pos.
                    SQL = "select 1 as chk,ISNULL(name,'') as name,ISNULL(disp_name,'') as disp_name,tag_type=case tag_type when 'D' then 'Deduction' when 'E' then 'Earning' end,id from allowance_master order by tag_type desc,disp_pos asc"
                ElseIf strMasterTag.ToUpper = "SELECT_BANK" Then
                    ' Only active banks, with bank_name aliased to name for combo binding.
                    SQL = "select id,bank_name as name from bank_master where is_active=1 order by name"

                ElseIf strMasterTag.ToUpper = "E" Or strMasterTag.ToUpper = "D" Then
                    ' The tag itself (E or D) is the allowance_master tag_type filter, so the same
                    ' query serves both earning and deduction masters.
                    SQL = "Select isnull(a.id,0) as id,isnull(a.disp_pos,0) as disp_pos,isnull(a.name,'') as name,isnull(a.disp_name,'') as disp_name,isnull(a.calculation_base,'') as calculation_base,isnull(a.calculation_style,'') as calculation_style,isnull(a.percentage_value,0) as percentage_value,isnull(a.on_heads,'') as on_heads,isnull(a.remarks,'') as remarks,isnull(a.every_month,'') as every_month,isnull(a.mode_of_payment,'') as mode_of_payment,isnull(a.show_in_ctc,'') as show_in_ctc,isnull(a.round_off,'') as round_off,isnull(a.tds_applicable,'') as tds_applicable,isnull(a.pf_applicable,'') as pf_applicable,isnull(a.esic_applicable,'') as esic_applicable,isnull(a.taxable_applicable,'') as taxable_applicable,isnull(a.bonus_applicable,'') as bonus_applicable,isnull(a.gratuity_applicable,'') as gratuity_applicable,isnull(a.formula_id,'') as formula_id,isnull(a.is_active,0) as is_active,ISNULL(a.Encash_applicable,'') as Encash_applicable,isnull(a.show_in_payscale,'') as show_in_payscale from allowance_master a where a.tag_type='" & strMasterTag & "'  order by disp_pos"

                ElseIf strMasterTag.ToUpper = "FILL_E" Or strMasterTag.ToUpper = "FILL_D" Or strMasterTag.ToUpper = "FILL_OT" Or strMasterTag.ToUpper = "SLABMST_FILL_ALLOWANCE" Or strMasterTag.ToUpper = "FILL_ARREARS" Or strMasterTag.ToUpper = "FILL_PT" Then
                    ' Each FILL_* tag maps to the master_tag stored in mstformula_tra. FILL_E
                    ' gives E, the slab tag gives SLAB, FILL_OT gives OTMST, FILL_ARREARS gives
                    ' ARREARS, FILL_PT gives PTSLAB, and FILL_D falls to D through the Else.
                    strMstTagType = String.Empty
                    If strMasterTag.ToUpper = "FILL_E" Then
                        strMstTagType = "E"
                    ElseIf strMasterTag.ToUpper = "SLABMST_FILL_ALLOWANCE" Then
                        strMstTagType = "SLAB"
                    ElseIf strMasterTag.ToUpper = "FILL_OT" Then
                        strMstTagType = "OTMST"
                    ElseIf strMasterTag.ToUpper = "FILL_ARREARS" Then
                        strMstTagType = "ARREARS"
                    ElseIf strMasterTag.ToUpper = "FILL_PT" Then
                        strMstTagType = "PTSLAB"
                    Else
                        strMstTagType = "D"
                    End If
                    ' Both query shapes list earning (tag_type E) allowances only, whatever the
                    ' tag. status is 1 when mstformula_tra already links that allowance to master
                    ' intEmpId under strMstTagType.
                    If strMasterTag.ToUpper = "FILL_E" Or strMasterTag.ToUpper = "FILL_D" Then
                        ' For FILL_E and FILL_D the allowance whose id equals intEmpId is left out
                        ' of the list.
                        SQL = "select case when b.master_id is not null then 1 else 0 end as status,b.sno," & intEmpId & " as master_id,a.id as alw_id,'" & strMstTagType & "' as master_tag,a.disp_name as alw_name " & _
                            "from allowance_master a left outer join mstformula_tra b on a.id=b.alw_id and b.master_id= " & intEmpId & " and b.master_tag='" & strMstTagType & "' WHERE a.tag_type='E' and a.id <> " & intEmpId & "  order by a.disp_pos"
                    Else
                        ' The slab, OT, arrear and PT variants keep every earning allowance; none
                        ' is excluded by id.
                        SQL = "select case when b.master_id is not null then 1 else 0 end as status,b.sno," & intEmpId & " as master_id,a.id as alw_id,'" & strMstTagType & "' as master_tag,a.disp_name as alw_name " & _
                        "from allowance_master a left outer join mstformula_tra b on a.id=b.alw_id and b.master_id= " & intEmpId & " and b.master_tag='" & strMstTagType & "' WHERE a.tag_type='E'  order by a.disp_pos"
                    End If

                ElseIf strMasterTag.ToUpper = "FILL_ALLOWANCE_ARREAR" Then
                    ' Like the ARREARS formula fill, but shows the allowance name instead of
                    ' disp_name and orders by id.
                    SQL = "select case when b.master_id is not null then 1 else 0 end as status,b.sno," & intEmpId & " as master_id,a.id as alw_id,'ARREARS' as master_tag,a.name as alw_name " & _
                            "from allowance_master a left outer join mstformula_tra b on a.id=b.alw_id and b.master_id= " & intEmpId & " and b.master_tag='ARREARS' WHERE a.tag_type='E' order by a.id"
                ElseIf strMasterTag.ToUpper = "FILL_PT_ALLOWANCE" Then
                    ' Same as the arrear list but for master_tag PTSLAB.
                    SQL = "select case when b.master_id is not null then 1 else 0 end as status,b.sno," & intEmpId & " as master_id,a.id as alw_id,'PTSLAB' as master_tag,a.name as alw_name " & _
                            "from allowance_master a left outer join mstformula_tra b on a.id=b.alw_id and b.master_id= " & intEmpId & " and b.master_tag='PTSLAB' WHERE a.tag_type='E' order by a.id"
                ElseIf strMasterTag.ToUpper = "SLAB" Then
                    SQL = "Select isnull(a.id,0) as id,isnull(a.name,0) as name from slab_master a"
                ElseIf strMasterTag.ToUpper = "OTMST" Then
                    ' OT configuration rows, with 0 substituted for most nulls and '' for
                    ' round_type and remarks.
                    SQL = "Select isnull(a.ot_id,0) as ot_id,isnull(a.ot_name,0) as ot_name,isnull(a.app_date,0) as app_date,isnull(a.calc_mode,0) as calc_mode,isnull(a.pay_rate,0) as pay_rate,isnull(a.max_ot_alwd,0) as max_ot_alwd,isnull(a.round_off,0) as round_off,isnull(a.is_show,0) as is_show,isnull(a.is_esic,0) as is_esic,isnull(a.formula,0) as formula,isnull(a.round_type,'') as round_type,ISNULL(a.formula_id,'') as formula_id,isnull(a.is_active,0) as is_active,isnull(a.remarks,'') as remarks, ISNULL(a.ot_wages,0) ot_wages,isnull(a.ot_as_shift_hrs,0)ot_as_shift_hrs  from ot_config a"
                ElseIf strMasterTag.ToUpper = "EMP_OT" Then
                    ' OT settings for the single employee in intEmpId.
                    SQL = "Select isnull(a.emp_id,0) as emp_id,isnull(a.ot_id,0) as ot_id,isnull(a.app_date,0) as app_date,isnull(a.calc_mode,0) as calc_mode,isnull(a.pay_rate,0) as pay_rate,isnull(a.max_ot_alwd,0) as max_ot_alwd,isnull(a.round_off,0) as round_off,isnull(a.is_show,0) as is_show,isnull(a.is_esic,0) as is_esic,isnull(a.is_calday,0) as is_calday,isnull(a.is_fxd,0) as is_fxd,isnull(a.fxd_days,0) as fxd_days,ISNULL(a.ot_wages,0)as Ot_wages from emp_ot_config a where emp_id=" & intEmpId & ""
                ElseIf strMasterTag.ToUpper = "ESIC" Then
                    SQL = "Select isnull(a.esic_id,0) as esic_id,isnull(a.esic_name,0) as esic_name,isnull(a.app_date,0) as app_date,isnull(a.esic_wageslimit,0) as esic_wageslimit,isnull(a.employee_contr,0) as employee_contr,isnull(a.roundoff_ee,0) as roundoff_ee,isnull(a.employer_contr,0) as employer_contr,isnull(a.roundoff_er,0) as roundoff_er,isnull(a.is_active,0) as is_active,isnull(a.remarks,'') as remarks from esic_config a"
                ElseIf strMasterTag.ToUpper = "PF" Then
                    SQL = "Select isnull(a.pf_id,0) as pf_id,isnull(a.pf_name,0) as pf_name,isnull(a.pf_appldate,0) as pf_appldate,isnull(a.pf_office,0) as pf_office,isnull(a.pension_wages,0) as pension_wages,isnull(a.pension_amount,0) as pension_amount,isnull(a.ac01,0) as ac01,isnull(a.ac10,0) as ac10,isnull(a.ac2,0) as ac2,isnull(a.emplr_contr,0) as emplr_contr,isnull(a.ac21,0) as ac21,isnull(a.ac22,0) as ac22,isnull(a.pf_roundoff,0) as pf_roundoff,isnull(a.wages_ac21,0) as wages_ac21,isnull(a.ac2_amt_base,0) as ac2_amt_base,isnull(a.ac22_amt_base,0) as ac22_amt_base,isnull(a.pf_emp_wages,0) as pf_emp_wages,isnull(a.pf_employer_wages,0) as pf_employer_wages,isnull(a.PF_Form12A_Data,0) as PF_Form12A_Data,isnull(a.MIN_AMT_AC2,0) as MIN_AMT_AC2,isnull(a.MIN_AMT_AC22,0) as MIN_AMT_AC22,isnull(a.epf_calc,0) as epf_calc,isnull(a.is_active,0) as is_active,isnull(a.remarks,'') as remarks from pf_setting a"
                ElseIf strMasterTag.ToUpper = "EMP_PF" Or strMasterTag.ToUpper = "EMP_ESIC" Then
                    ' The upper-cased tag (EMP_PF or EMP_ESIC) is passed to the procedure, so one
                    ' procedure serves both.
                    SQL = "exec sp_GetEmpPfEsicInfo '" & intEmpId & "','" & strMasterTag.ToUpper & "' "
                ElseIf strMasterTag.ToUpper = "BONUS" Then
                    SQL = "Select isnull(a.bon_id,0) as bon_id,isnull(a.bon_name,0) as bon_name,isnull(a.min_workdays,0) as min_workdays,isnull(a.bon_calcmode,0) as bon_calcmode,isnull(a.if_perc,0) as if_perc,isnull(a.wages_bon,0) as wages_bon,isnull(a.max_bon_amnt,0) as max_bon_amnt,isnull(a.bon_arrrear,0) as bon_arrrear,isnull(a.cross_arrear,0) as cross_arrear,isnull(a.app_date,0) as app_date,isnull(a.is_active,0) as is_active,isnull(a.remarks,'') as remarks,ISNULL(a.pay_month,'') as pay_month,isnull(a.start_month,'') as start_month from bonus_setting a "
                ElseIf strMasterTag.ToUpper = "EMP_BONUS" Then
                    ' Bonus settings for the employee, with bonus_alwd taken from the employees
                    ' row and defaulting to 'No'.
                    SQL = "Select isnull(a.emp_id,0) as emp_id,isnull(a.bon_id,0) as bon_id,isnull(a.bon_name,0) as bon_name,isnull(a.min_workdays,0) as min_workdays,isnull(a.bon_calcmode,0) as bon_calcmode,isnull(a.if_perc,0) as if_perc,isnull(a.wages_bon,0) as wages_bon,isnull(a.max_bon_amnt,0) as max_bon_amnt,isnull(a.bon_arrear,0) as bon_arrear,isnull(a.cross_arrear,0) as cross_arrear,isnull(a.app_date,0) as app_date,isnull(a.is_active,0) as is_active,isnull(b.bonus_alwd,'No') as bonus_alwd from emp_bonus_setting as a inner join employees as b on a.emp_id=b.employee_id where emp_id='" & intEmpId & "'"
                ElseIf strMasterTag.ToUpper = "ARREARS" Then
                    SQL = "Select isnull(a.id,0) as id,isnull(a.name,'') as name,isnull(a.allow_name,'') as allow_name,isnull(a.allow_id,'') as allow_id,isnull(a.app_date,0) as app_date,isnull(a.calc_pf,'') as calc_pf,isnull(a.calc_esi,'') as calc_esi,isnull(a.is_taxable,'') as is_taxable,isnull(a.calc_bonus,'') as calc_bonus,isnull(a.calc_gratuity,'') as calc_gratuity,isnull(a.round_off,'') as round_off,isnull(a.is_active,'') as is_active,isnull(a.remarks,'') as remarks from arrear_master a"
                ElseIf strMasterTag.ToUpper = "GRATMST" Then
                    SQL = "Select isnull(a.id,0) as id,isnull(a.name,'') as name,isnull(a.app_date,0) as app_date,isnull(a.days_for_calc,0) as days_for_calc,isnull(a.min_eligible,0) as min_eligible,isnull(a.max_eligible,0) as max_eligible,isnull(a.is_active,0) as is_active,isnull(a.cdate,0) as cdate,isnull(a.mdate,0) as mdate,isnull(a.cuser,0) as cuser,isnull(a.muser,0) as muser,isnull(a.remarks,'') as remarks,ISNULL(a.max_AmtPayable,0) as max_AmtPayable from gratuity_master a"
                ElseIf strMasterTag.ToUpper = "PTMST" Then
                    SQL = "Select isnull(a.id,0) as id,isnull(a.name,'') as name,isnull(a.pt_reg_no,'') as pt_reg_no,isnull(a.app_date,0) as app_date,isnull(a.state_id,0) as state_id,isnull(a.ded_on,'') as ded_on,isnull(a.calc_mode,'') as calc_mode,isnull(a.ded_type,'') as ded_type,isnull(a.add_ded_type,'') as add_ded_type,isnull(a.calc_base,'') as calc_base,isnull(a.xmpt_4_handicap,'') as xmpt_4_handicap,isnull(a.formula_txt,'') as formula_txt,isnull(a.formula_id,'') as formula_id,ISNULL(a.add_month,'') as add_month,ISNULL(a.max_yr_ded,0) as max_yr_ded,isnull(a.is_active,0) as is_active,isnull(a.cdate,0) as cdate,isnull(a.mdate,0) as mdate,isnull(a.cuser,0) as cuser,isnull(a.muser,0) as muser,isnull(a.remarks,'') as remarks from pt_master a order by id "
                ElseIf strMasterTag.ToUpper = "EMP_PT" Then
                    SQL = "Select isnull(a.id,0) as id,isnull(a.name,'') as name,isnull(a.pt_reg_no,'') as pt_reg_no,isnull(a.app_date,0) as app_date,isnull(a.state_id,0) as state_id,isnull(a.ded_on,'') as ded_on,isnull(a.calc_mode,'') as calc_mode,isnull(a.ded_type,'') as ded_type,isnull(a.add_ded_type,'') as add_ded_type,isnull(a.calc_base,'') as calc_base,isnull(a.xmpt_4_handicap,'') as xmpt_4_handicap,isnull(a.formula_txt,'') as formula_txt,isnull(a.formula_id,'') as formula_id,ISNULL(a.add_month,'') as add_month,ISNULL(a.max_yr_ded,0) as max_yr_ded,isnull(a.is_active,0) as is_active,isnull(a.cdate,0) as cdate,isnull(a.mdate,0) as mdate,isnull(a.cuser,0) as cuser,isnull(a.muser,0) as muser,isnull(a.remarks,'') as remarks from pt_master a Where a.is_active=1 order by id"
                ElseIf strMasterTag.ToUpper = "PTCOUNTRY" Then
                    ' With intEmpId 0 this lists countries. Any other value is treated as a
                    ' country id and lists its states with their pt_applicable flag, applicable
                    ' ones first, then by name.
                    If intEmpId = 0 Then
                        SQL = "select id,name from Country_state_City where tag_type ='COUNTRY'"
                    Else
                        SQL = "select a.id as state_id,a.parent_id as country_id,a.name,isnull(b.pt_applicable,0) as pt_applicable from country_state_city a left outer join pt_applicable_state b on a.id=b.state_id where a.parent_id=" & intEmpId & " order by pt_applicable desc,name"
                    End If
                ElseIf strMasterTag.ToUpper = "PTSTATE" Then
                    ' Only states whose pt_applicable flag is 1.
                    SQL = "select a.id,a.name from country_state_city a inner join pt_applicable_state b on a.id= b.state_id where b.pt_applicable=1"
                ElseIf strMasterTag.ToUpper = "PTMST_RANGE" Then
                    SQL = "Select * from pt_master_tra where master_id=" & intEmpId & ""

                ElseIf strMasterTag = "REIMBURSE" Then
                    SQL = "select isnull(a.id,0) as id,isnull(a.name,'') as name,isnull(a.disp_name,'') as disp_name,isnull(a.app_date,0) as app_date,isnull(a.max_amount,0) as max_amount,isnull(a.is_active,0) as is_active,isnull(a.remarks,'') as remarks " & _
                          "from reimbursement_master a"
                ElseIf strMasterTag = "FILL_REIMBURSE_TRAN" Then
                    ' Reimbursement payments of the employee, split into year and month of
                    ' paid_date. passed_by is resolved against the LEAVE_APPROVAL entries of
                    ' emp_common_master.
                    SQL = "select distinct year(isnull(a.paid_date,'01/01/1900')) as yr,month(isnull(a.paid_date,'01/01/1900')) as mnth,isnull(a.paid_date,'01/01/1900') as paid_date,ISNULL(a.tran_code,'') as tran_code,isnull(b.name,'') as passed_by " & _
                 "from reimbursement_tra as a left outer join emp_common_master as b on a.passed_by=b.id and b.tag_type='LEAVE_APPROVAL' where emp_id=" & intEmpId & " "
                ElseIf strMasterTag.ToUpper = "ADVANCEPAYMENT" Or strMasterTag.ToUpper = "ADVANCESCHEDULE" Or strMasterTag.ToUpper = "LOANPAYMENT" Or strMasterTag.ToUpper = "LOANSCHEDULE" Then
                    strMstTagType = String.Empty
                    ' The four tags become AP, AS, LP and LS for sp_LoanAdvance, which also
                    ' receives the current user id.
                    If strMasterTag.ToUpper = "ADVANCEPAYMENT" Then
                        strMstTagType = "AP"
                    ElseIf strMasterTag.ToUpper = "ADVANCESCHEDULE" Then
                        strMstTagType = "AS"
                    ElseIf strMasterTag.ToUpper = "LOANPAYMENT" Then
                        strMstTagType = "LP"
                    ElseIf strMasterTag.ToUpper = "LOANSCHEDULE" Then
                        strMstTagType = "LS"
                    End If
                    SQL = "exec sp_LoanAdvance " & intCurrent_User.ToString & ",'" & strMstTagType & "' "
                ElseIf strMasterTag.ToUpper = "FILL_LOAN" Then
                    ' Loan types read from emp_common_master.
                    SQL = "select id,name from  emp_common_master where tag_type ='LOANTYPE'"
                ElseIf strMasterTag.ToUpper = "ADVANCEPAYMENT_GRID" Or strMasterTag.ToUpper = "LOANPAYMENT_GRID" Then
                    If strMasterTag.ToUpper = "LOANPAYMENT_GRID" Then
                        ' Loan payments of the employee with the loan type and approver names. The
                        ' inner joins drop payments lacking either.
                        SQL = "select sno,tran_id,emp_id,isnull(a.tran_date,'') as tran_date,ISNULL(a.amount,0) as amount,ISNULL(a.installment,0) as installment," & _
                              "ISNULL(a.tot_installment,0) as tot_installment,ISNULL(a.receipt_amt,0) as receipt_amt,ISNULL(a.pending_amt,0) as pending_amt" & _
                              ",isnull(a.ded_start,'') as ded_start,isnull(a.tag_type,'') as tag_type,ISNULL(b.name,'') as loan_type_id" & _
                              ",isnull(a.interest_rate,0) as interest_rate,isnull(a.interest_amt,0) as interest_amt,isnull(a.amt_receivable,0) as  amt_receivable" & _
                              ",ISNULL(c.name,'') as approval_id,ISNULL(a.cdate,'') as cdate" & _
                              ",ISNULL(a.mdate,'') as mdate,ISNULL(a.cuser,'') as cuser,ISNULL(a.muser,'') as muser,ISNULL(a.remarks,'') as remarks" & _
                              " from loan_advance_payment as a inner join emp_common_master as b on a.loan_type_id=b.id and b.tag_type='LOANTYPE' and a.tag_type='LOANPAYMENT'" & _
                                          " inner join emp_common_master as c on a.approval_id =c.id and c.tag_type='LEAVE_APPROVAL' and a.tag_type='LOANPAYMENT'"
                        ' The employee filter is appended after the joins, so every row belongs to
                        ' intEmpId.
                        SQL = SQL & " where a.emp_id=" & intEmpId.ToString & " "
                    ElseIf strMasterTag.ToUpper = "ADVANCEPAYMENT_GRID" Then
                        ' Advance payments of the employee with the approver name. These rows have
                        ' no loan type or interest rate column.
                        SQL = "select sno,tran_id,emp_id,isnull(a.tran_date,'') as tran_date,ISNULL(a.amount,0) as amount,ISNULL(a.installment,0) as installment" & _
                              ",ISNULL(a.tot_installment,0) as tot_installment,ISNULL(a.receipt_amt,0) as receipt_amt,ISNULL(a.pending_amt,0) as pending_amt" & _
                              ",isnull(a.ded_start,'') as ded_start,isnull(a.interest_amt,0) as interest_amt,isnull(a.amt_receivable,0) as amt_receivable,isnull(a.tag_type,'') as tag_type" & _
                              ",ISNULL(b.name,'') as approval_id,ISNULL(a.cdate,'') as cdate,ISNULL(a.mdate,'') as mdate" & _
                              ",ISNULL(a.cuser,'') as cuser,ISNULL(a.muser,'') as muser,ISNULL(a.remarks,'') as remarks" & _
                              " from loan_advance_payment as a" & _
                              " inner join emp_common_master as b on   " & _
                              " a.approval_id =b.id and b.tag_type='LEAVE_APPROVAL' and a.tag_type='ADVANCEPAYMENT' " & _
                              " where a.emp_id=" & intEmpId.ToString & " "
                    End If

                ElseIf strMasterTag.ToUpper = "ADVANCESCHEDULE_GRID" Or strMasterTag.ToUpper = "LOANSCHEDULE_GRID" Then
                    If strMasterTag.ToUpper = "ADVANCESCHEDULE_GRID" Then
                        ' Advance deduction schedule of the employee. amount comes from the linked
                        ' payment's amount.
                        SQL = "select a.sno,isnull(a.emp_id,0) as emp_id,ISNULL(a.ded_month,'') as ded_month,ISNULL(a.against_tran,0) as against_tran,isnull(b.amount,0) as amount,ISNULL(a.receivable_amt,0) as receivable_amt,ISNULL(a.received_amt,0) as received_amt" & _
                                ",isnull(a.tag_type,'') tag_type" & _
                                ",ISNULL(a.cdate,'') cdate,ISNULL(a.mdate,'') mdate,ISNULL(a.cuser ,'') cuser" & _
                                ",ISNULL(a.muser,'') muser,ISNULL(a.remarks,'') as remarks, a.is_hold, a.calc_mode from loan_advance_schedule as a" & _
                                " inner join loan_advance_payment as b" & _
                                " on a.against_tran=b.tran_id " & _
                                " and b.tag_type='ADVANCEPAYMENT'" & _
                                " where a.emp_id=" & intEmpId.ToString & ""
                    ElseIf strMasterTag.ToUpper = "LOANSCHEDULE_GRID" Then
                        ' Loan schedule of the employee. amount comes from the payment's
                        ' amt_receivable, and the loan type and interest rate are added.
                        SQL = "select a.sno,isnull(a.emp_id,0) as emp_id,ISNULL(a.ded_month,'') as ded_month,ISNULL(a.against_tran,0) as against_tran,isnull(b.amt_receivable,0) as amount,ISNULL(a.receivable_amt,0) as receivable_amt" & _
                              ",ISNULL(a.received_amt,0) as received_amt,isnull(a.tag_type,'') tag_type,isnull(c.name,'') as loan_type,isnull(b.interest_rate,0) as interest_rate,ISNULL(a.cdate,'') cdate,ISNULL(a.mdate,'') mdate" & _
                              ",ISNULL(a.cuser ,'') cuser,ISNULL(a.muser,'') muser,ISNULL(a.remarks,'') as remarks  , a.is_hold,a.calc_mode from loan_advance_schedule as a" & _
                              " inner join loan_advance_payment as b" & _
                              " on a.against_tran=b.tran_id " & _
                              " and b.tag_type='LOANPAYMENT'" & _
                              " inner join emp_common_master as c" & _
                              " on b.loan_type_id =c.id " & _
                              " and c.tag_type='LOANTYPE'" & _
                              " where a.emp_id=" & intEmpId & " "
                    End If
                ElseIf strMasterTag.ToUpper = "ADV" Then
                    ' Advances of the employee, newest transaction first by tran_id.
                    SQL = "select tran_date ,amount,tot_installment,tran_id from  loan_advance_payment where emp_id=" & intEmpId.ToString & " and tag_type='ADVANCEPAYMENT' order by tran_id desc"
                ElseIf strMasterTag.ToUpper = "LDV" Then
                    ' Loans of the employee, newest transaction first by tran_id.
                    SQL = "select tran_date ,amount,tot_installment,tran_id from  loan_advance_payment where emp_id=" & intEmpId.ToString & " and tag_type='LOANPAYMENT' order by tran_id desc"
                ElseIf strMasterTag.ToUpper = "SELECT_PT" Then
                    ' PT masters shown as "name(state)". isnull(is_active,1) counts a NULL flag as
                    ' active.
                    SQL = "select a.id ,a.name+'('+b.name+')' as pt_name,b.name as state_nm from pt_master as a inner join country_state_city as b on a.state_id=b.id and b.tag_type='STATE' and isnull(a.is_active,1)=1"
                ElseIf strMasterTag.ToUpper = "PAYGROUP_COMBO" Then
                    SQL = "select distinct isnull(id,0) id,isnull(grp_name,'') grp_name from paygroup_master "
                ElseIf strMasterTag.ToUpper = "PAYGROUP_MONTH" Then
                    ' Every distinct month that has allowance transactions, for all employees.
                    SQL = "select distinct month_date from emp_allowance_tra"
                ElseIf strMasterTag.ToUpper = "CHECK_SAL" Then
                    ' Months with allowance transactions for the given employee.
                    SQL = "select  distinct month_date from emp_allowance_tra where employee_id= '" & intEmpId & "'"
                ElseIf strMasterTag.ToUpper = "FIN_YEAR" Then
                    ' Active financial years only, latest year_name first.
                    SQL = "select ISNULL(id,0) as id,ISNULL(year_name,'') as year_name,ISNULL(start_date,'') as start_date,ISNULL(end_date,'') as end_date,ISNULL(tag_type,'') as tag_type,ISNULL(remarks,'') as remarks ,IsNull(is_active ,'')as is_active,ISNULL(assessment_year,'')as assessment_year  from finance_year where is_active='1' order by year_name desc"
                ElseIf strMasterTag.ToUpper = "TDS_SLAB" Then
                    ' TDS slabs with the tax_category code spelled out as Category. Sorted by year
                    ' ascending, then category, then disp_pos descending, and the year's dates are
                    ' included.
                    SQL = "Select ISNULL(a.id ,0) as id,ISNULL (disp_pos,0)as disp_pos,ISNULL(date_apply ,'')as date_apply," & _
                          " ISNULL(fin_year,0)as fin_Year,ISNULL(b.year_name,'') as year_name,ISNULL(tax_category,'') as tax_Category," & _
                          "Category=case tax_category when 'F' then 'Female' when 'S' then 'Senior Citizen' when 'V' then 'Very Senior Citizen' when 'G' then 'General' else ' ' end," & _
                          "ISNULL (min_amt,'0')as min_amt,ISNULL (max_amt,'0')as max_amt,ISNULL (tax_rate ,'0')as tax_rate,ISNULL (base_tax_amt,'0')" & _
                          "as base_tax_amt ,ISNULL (sur_exampt_rate ,'0')as sur_exampt_rate ,ISNULL (sur_rate,'0') as sur_rate, ISNULL (edu_cess_rate ,'0')" & _
                          "as edu_cess_rate ,ISNULL (add_Cess_Rate ,'0')as add_cess_rate,ISNULL (std,'0')as std,ISNULL (for_next_base ,'0')as for_next_base," & _
                          "ISNULL (a.is_active ,'')as is_active , b.start_date, b.end_date, assessment_year" & _
                          " from slab_master_tds a inner join finance_year b on a.fin_year=b.id" & _
                          " order by year_name,tax_category ,disp_pos desc"
                ElseIf strMasterTag.ToUpper = "TDS_SLAB_GRID" Then
                    ' Grid version of the slab list: no year dates, newest year first, and
                    ' disp_pos ascending.
                    SQL = "Select ISNULL(a.id ,0) as id,ISNULL (disp_pos,0)as disp_pos,ISNULL(date_apply ,'')as date_apply," & _
                          " ISNULL(fin_year,0)as fin_Year,ISNULL(b.year_name,'') as year_name,ISNULL(tax_category,'') as tax_Category," & _
                          "Category=case tax_category when 'F' then 'Female' when 'S' then 'Senior Citizen' when 'V' then 'Very Senior Citizen' when 'G' then 'General' else ' ' end," & _
                          "ISNULL (min_amt,'0')as min_amt,ISNULL (max_amt,'0')as max_amt,ISNULL (tax_rate ,'0')as tax_rate,ISNULL (base_tax_amt,'0')" & _
                          "as base_tax_amt ,ISNULL (sur_exampt_rate ,'0')as sur_exampt_rate ,ISNULL (sur_rate,'0') as sur_rate, ISNULL (edu_cess_rate ,'0')" & _
                          "as edu_cess_rate ,ISNULL (add_Cess_Rate ,'0')as add_cess_rate,ISNULL (std,'0')as std,ISNULL (for_next_base ,'0')as for_next_base," & _
                          "ISNULL (a.is_active ,'')as is_active" & _
                          " from slab_master_tds a inner join finance_year b on a.fin_year=b.id" & _
                          " order by b.year_name desc ,a.tax_category ,a.disp_pos "
                ElseIf strMasterTag.ToUpper = "SAVING_INVESTMENT" Then
                    ' intEmpId is a financial year id. Section rows have their coded fields
                    ' spelled out, and MinLimit is selected twice under the same name.
                    SQL = "select ISNULL(a.id,0)as id ,ISNULL(a.p_id ,0)as Parent_id,ISNULL(a.level,'')as level,alw_nature ,Alwnature=case a.alw_nature when 'D' then 'Deduction' when 'e' then 'Exemption' when 'O' then 'Other Income' end ," & _
                          " ISNULL(a.SecName ,'')as SecName, ISNULL(a.MinLimit ,0)as MinLimit,ISNULL(a.MinLimit ,0)as MinLimit,ISNULL(a.MaxLimit ,0)as MaxLimit,MinCacmode=case a.MinCacMode when 'A'then 'Amount' when 'P' then 'Percent' end," & _
                          "MaxcacMode=case a.MaxCacMode when 'A'then 'Amount' when 'P' then 'Percent' end,Leastmost=case a.LeastMost when 'L'then 'Least' when 'M' then 'Most' end," & _
                          "ISNULL (a.disp_pos,'0')as disp_pos , parent_type=case parent_type when 'Y'then'Yes' when 'N' then 'No'end,ISNULL(a.section_no,0)as section_no ," & _
                          "ISNULL (b.id ,0)as id ,ISNULL(b.year_name ,'')as year_name from TdsSectionMst a inner join finance_year b on a.fin_year =b.id where fin_year=' " & intEmpId & " '"
                ElseIf strMasterTag.ToUpper = "SAVING_INVESTMENT_DELETE" Then
                    ' Counts sections whose p_id is the given id, so a caller can see whether a
                    ' section still has children.
                    SQL = "select count(*) as count from TdsSectionMst where p_id='" & intEmpId & "'"
                ElseIf strMasterTag.ToUpper = "PERQUSITIS_MST" Then
                    ' All perquisite rows, not filtered by year.
                    SQL = "Select ISNULL (id,0)as id,ISNULL (fin_year,0)as fin_year,ISNULL (Grp_name,'')as Grp_name,ISNULL (PerkName,'')as PerkName," & _
                          "ISNULL (Calctype,0)as Calctype,ISNULL (Rate,0)as Rate,ISNULL (Formula,'')as Formula from Perquisites_Mst "
                ElseIf strMasterTag.ToUpper = "PERQUSITIS_MST_GRID" Then
                    ' Perquisites with their financial year name; the inner join drops rows whose
                    ' year is missing.
                    SQL = "Select ISNULL (a.id,0)as id, isnull(year_name ,'')as year_name,ISNULL (a.fin_year,0)as fin_year,ISNULL (a.Grp_name,'')as Grp_name,ISNULL (a.calctype,'')as calctype,ISNULL (a.PerkName,'')as PerkName,ISNULL (a.Rate,0)as Rate,ISNULL (a.Formula,'')as Formula ,ISNULL(disp_pos,0)as disp_pos from Perquisites_Mst a inner join finance_year b on a.fin_year=b.id"
                ElseIf strMasterTag.ToUpper = "PERQUSITIS_MASTER" Then
                    ' Perquisites for the year id given in intEmpId.
                    SQL = "Select * from Perquisites_mst where fin_year=' " & intEmpId & " '"
                ElseIf strMasterTag.ToUpper = "SELECT_STATUS" Then
                    SQL = "exec [sp_EmployeeStatus]"
                ElseIf strMasterTag.ToUpper = "FILL_CHART" Then
                    ' Attendance chart data from a procedure keyed by intEmpId.
                    SQL = "exec[SP_FillAttChart]'" & intEmpId & "'"

                ElseIf strMasterTag.ToUpper = "OT_COMBO" Then
                    ' OT configs aliased to id and grp_name so they bind like the pay-group combo.
                    SQL = "select isnull(ot_id,0) id,isnull(ot_name,'') grp_name from ot_config"
                ElseIf strMasterTag.ToUpper = "PAYGRPMST_ALW" Then
                    ' Active pay groups with app_month as the first three letters of the month
                    ' name, a slash and the year. The alw_id filter is added only when intEmpId is
                    ' not 0.
                    SQL = "Select distinct 1 chk,isnull(id,0) as id,isnull(grp_name,'') as grp_name,substring(datename(MONTH,isnull(ISNULL(app_date,''),'')),1,3)+'/'+ cast(YEAR(ISNULL(app_date,''))as varchar)app_month from paygroup_master where is_active=1" & IIf(intEmpId = 0, "", " and alw_id=" & intEmpId)
                ElseIf strMasterTag.ToUpper = "CALC_MONTH" Then
                    ' Calculation months with IsCalcMonth and IsCalcSalary defaulting to False
                    ' when null.
                    SQL = "select id,att_month,Isnull(IsCalcMonth,'False') as IsCalcMonth,cdate,cuser,mdate,muser,ISNULL(IsCalcSalary,'False') as IsCalcSalary  from Calc_Month order by att_month"
                ElseIf strMasterTag.ToUpper = "ISCALCMONTH" Then
                    ' Other months already flagged IsCalcMonth, excluding the id being edited.
                    SQL = "select * from calc_month where id <> " & intEmpId.ToString & " and isCalcMonth=1"
                ElseIf strMasterTag.ToUpper = "ALW_DETAIL" Then
                    ' Current earning allowances of one active employee, excluding a fixed list of
                    ' allowance ids. incr_amount starts at 0 for the caller to fill.
                    SQL = "select tra.month_date,emp.employee_id,tra.alw_id,tra.alw_name,tra.alw_nature,am.calculation_style,tra.alw_amount,0 incr_amount from employees emp " & _
                        "inner join emp_allowance_tra tra " & _
                        "on emp.employee_id=tra.employee_id " & _
                        "inner join allowance_master am " & _
                        "on tra.alw_id=am.id " & _
                        "where left_date='1900-01-01' and tra.alw_id not in (1001,1002,1004,1005,1006,1007,1008) and tra.alw_nature='E' " & _
                        "and tra.employee_id=" & intEmpId & " " & _
                        "order by emp.employee_id,tra.alw_id asc "
                ElseIf strMasterTag.ToUpper = "SELECT_ARREAR" Then
                    SQL = "select id,name from arrear_master where is_active=1 order by name"

                ElseIf strMasterTag.ToUpper = "ALWMST" Then
                    ' Active earning allowances that are not formula based, excluding a fixed list
                    ' of ids, in display order.
                    SQL = "select  id,name,calculation_base,calculation_style from allowance_master where is_active=1 and id not in (1001,1002,1003,1004,1005,1006,1007,1008,1009,1010,1011,1012) and tag_type='E' and calculation_base<>'Formula Based' order by disp_pos"

                ElseIf strMasterTag.ToUpper = "SLABMST_USED" Then
                    ' cnt counts employee allowances whose formula-based allowance points at slab
                    ' intEmpId. A non-zero count means the slab is in use.
                    SQL = "select count(*) cnt from emp_allowance_master a" & _
                          " inner join allowance_master b" & _
                          " on a.alw_id=b.id and a.calc_type='Formula Based' and b.calculation_base='Formula Based'" & _
                          " inner join slab_master c on b.formula_id=c.id" & _
                          " and c.id=" & intEmpId & ""
                ElseIf strMasterTag.ToUpper = "COMP_OFF" Then
                    SQL = "exec Usp_getCompoff_Rules"
                ElseIf strMasterTag.ToUpper = "GET_VALUE" Then
                    ' The latest applicable_date among comp-off rules of the leave group in
                    ' intEmpId. Only one aggregate row comes back.
                    SQL = "select MAX(applicable_date)applicable_date from compoff_rules_tra where leavegroup_id =" & intEmpId & " order by applicable_date desc"

                ElseIf strMasterTag.ToUpper = "LEAVETYPETAG" Then
                    SQL = "select leave_type,disp_name,pay_status,id from leavetypetag"
                ElseIf strMasterTag.ToUpper = "FILL_LEAVE_COMBO" Then
                    ' Leave types with their tag names. The ORDER BY gives only id 23 a value and
                    ' leaves the others NULL, so that row sorts after the rest.
                    SQL = "select 0 id,isnull(a.id,0) leave_id,isnull(a.disp_name,'') leave_type,isnull(b.leave_type,'') disp_name " & _
                    " from emp_common_master a" & _
                     " left join LeaveTypeTag b" & _
                     " on a.leave_tag_id=b.id" & _
                     " where a.tag_type='LEAVETYPE'" & _
                     " ORDER BY CASE a.id " & _
                     " WHEN '23' Then 99999 END"

                ElseIf strMasterTag.ToUpper = "BACKUP_EMP" Then
                    ' Active employees other than intEmpId, for choosing a backup.
                    SQL = "select employee_id as Eid,isnull(employee_code,'') as Ecode,isnull(employee_fname + ' ' + isnull(employee_lname,''),'') Ename from employees where left_date = '1900-01-01' and employee_id<>" & intEmpId & " "
                ElseIf strMasterTag.ToUpper = "GETLEAVE" Then
                    ' Leave-group settings for the employee and leave_id 1010. A Gender of Both is
                    ' replaced by the employee's own gender.
                    SQL = "select a.is_encash,case when a.Gender='Both' then b.gender else a.Gender end as Gender," & _
                        "a.MaxContinue,a.MaxAlwdMonthly,b.gender as empgender,a.BackupEmp_Req, a.IsTlAllocate  " & _
                        " from leavegroup_master a inner join employees b on a.id=b.leave_group and b.employee_id='" & intEmpId & "' and a.leave_id=1010 "

                ElseIf strMasterTag.ToUpper = "LEAVE_COMPOF_DATE" Then
                    SQL = "exec [Usp_Getcompoffdate] " & intEmpId & ""

                ElseIf strMasterTag.ToUpper = "BACKUPEMPSTATUS" Then
                    ' Reads only the BackupEmp_Req flag for the employee's leave group and
                    ' leave_id 1010.
                    SQL = "select b.BackupEmp_Req  from employees a inner join leavegroup_master  b on a.leave_group =b.id and a.employee_id= ' " & intEmpId & "'  and b.leave_id=1010 "
                ElseIf strMasterTag.ToUpper = "CURRENTEMPTRANSFER" Then
                    ' Single-employee procedure receiving the employee and current user ids.
                    SQL = "exec  [SP_GetEmployee] " & intEmpId.ToString & ", " & intCurrent_User.ToString & ""
                ElseIf strMasterTag.ToUpper = "SELECT_LEAVEGRP" Then
                    SQL = "select  distinct isnull(id,0)id, isnull(group_name,'') group_name  from leavegroup_master"
                ElseIf strMasterTag.ToUpper = "SELECT_HOLIDAYGRP" Then
                    SQL = "select distinct  isnull(id,0)id, isnull(group_name,'') group_name  from holidaygroup_master"
                ElseIf strMasterTag.ToUpper = "GETDATE" Then
                    ' The server's current date without time, in a column named column1.
                    SQL = "select CAST(GETDATE() as date)as column1"
                ElseIf strMasterTag.ToUpper = "LEAVEGRP" Then
                    ' Leave groups other than intEmpId. Name is the group name, two spaces, and
                    ' the latest start_month in yyyy-mm-dd form (style 120).
                    SQL = "select a.id,a.group_name,Max(a.start_month) start_month,isnull(a.group_name,'') +'  '+ convert(varchar(10),max(a.start_month),120) as Name from leavegroup_master a  where a.id <> '" & intEmpId & "' group by a.id ,a.group_name order by id"
                ElseIf strMasterTag.ToUpper = "LEAVE_COMPOF_DATE" Then
                    SQL = "exec [Usp_Getcompoffdate] " & intEmpId & ""
                ElseIf strMasterTag.ToUpper = "CONSUMEDCOMPOFF" Then
                    SQL = "exec Usp_GetConsumedReport  " & intEmpId & ""
                ElseIf strMasterTag.ToUpper = "SELECT_SHIFTMASTER" Then
                    ' Shifts assigned to the group id in intEmpId, with their names.
                    SQL = "select a.grp_id,a.master_id,b.name  from grp_master_assign a inner join shift_master b on a.master_id = b.id and a.grp_id= ' " & intEmpId & "'"
                ElseIf strMasterTag.ToUpper = "ISCALCSALARY" Then
                    ' Other months already flagged IsCalcSalary, excluding the id being edited.
                    SQL = "select * from calc_month where id <> " & intEmpId.ToString & " and isCalcSalary=1"
                ElseIf strMasterTag.ToUpper = "FIND_EMP_CODE" Then
                    SQL = "select isnull(employee_code,'') as Ecode from employees where employee_id =" & intEmpId & ""
                ElseIf strMasterTag.ToUpper = "TOTALALW" Then
                    SQL = "exec MySp_TotalAlwnce " & intEmpId & ""
                ElseIf strMasterTag.ToUpper = "SELECT_GRATUITY" Then
                    ' Active gratuity rules effective on or before a month flagged IsCalcSalary.
                    SQL = "select a.id,a.name,a.min_eligible from gratuity_master a inner join Calc_Month b on a.app_date<=b.att_month" & _
                          " where a.is_active=1 and b.IsCalcSalary=1"
                ElseIf strMasterTag.ToUpper = "EMP_DEVICEINFO" Then
                    ' Devices at the branch of employee intEmpId, ordered by device code. row_num
                    ' gives the same zero-padded numeric sort used for employee codes.
                    SQL = "select Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,a.dev_location as dev_location_id,b.id as Empbranchid," & _
                          "(Case When IsNumeric(Dev_Code)=1 then Right(Replicate('0',50)+Dev_Code,49) else Left(Dev_Code + Replicate('',50),49) end) as row_num from Device_info a" & _
                          " inner join branch_master b on a.Dev_Location=b.id" & _
                          " inner join employees c on c.branch_id=a.Dev_Location where c.employee_id=" & intEmpId & " Order by row_num"
                ElseIf strMasterTag.ToUpper = "EMP_MINDEVICEINFO" Then
                    SQL = "select Dev_Id,Dev_Code,Dev_Location from Device_info"

                ElseIf strMasterTag = "GET_AttSUMMARY" Then
                    SQL = "exec [sp_AttendanceStatusWin] '" & intEmpId & "'"
                ElseIf strMasterTag.ToUpper = "HOLIDAYID" Then
                    ' Holidays falling in the month and year of any month flagged IsCalcMonth.
                    SQL = "select a.name,a.date as holiday_date,a.id from holiday_master a " & _
                    " inner join Calc_Month b " & _
                    " on month(a.date)=month(b.att_month) and YEAR (a.date)= YEAR (b.att_month) and b.IsCalcMonth=1"
                ElseIf strMasterTag.ToUpper = "GETATTLOG".ToUpper Then
                    ' intEmpId = Nothing is true when it is 0. With 0, the ten newest punches up
                    ' to the end of today are returned; any other value returns all of today's
                    ' punches. The id itself is not used as a filter.
                    If intEmpId = Nothing Then
                        SQL = "select top 10 convert(varchar(19),a.att_punchrecdate,120) as PunchTime,a.Dev_Id as DevCode," & _
                              "b.Employee_Code as EmpCode,b.employee_fname+ ' '+isnull(b.employee_lname,'') as EmpName from tran_deviceattrec a" & _
                              " inner join employees b" & _
                              " on a.emp_id=b.employee_id" & _
                              " where att_punchrecdate<cast(convert(varchar(10),getdate(),120)+' 23:59:59' as datetime)" & _
                              " order by att_punchrecdate desc,(Case When IsNumeric(b.employee_code)=1 then Right(Replicate('0',50)+b.employee_code,49) else Left(b.employee_code + Replicate('',50),49) end)"
                    Else
                        ' Today's punches only, compared by date, newest first, then by
                        ' zero-padded employee code.
                        SQL = "select convert(varchar(19),a.att_punchrecdate,120) as PunchTime,a.Dev_Id as DevCode," & _
                          "b.Employee_Code as EmpCode,b.employee_fname+ ' '+isnull(b.employee_lname,'') as EmpName from tran_deviceattrec a" & _
                          " inner join employees b" & _
                          " on a.emp_id=b.employee_id" & _
                          " where cast(att_punchrecdate as date)=cast(getdate() as date)" & _
                          " order by att_punchrecdate desc,(Case When IsNumeric(b.employee_code)=1 then Right(Replicate('0',50)+b.employee_code,49) else Left(b.employee_code + Replicate('',50),49) end)"
                    End If

                ElseIf strMasterTag.ToUpper = "PAYROLL_YEAR" Then
                    ' Distinct payroll years from Calc_Month, newest first.
                    SQL = "select distinct year(att_month) as PayrollYear from Calc_Month order by PayrollYear desc"
                End If
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                ' Access IMPORT is handled by SP_Imports and returns at once, skipping
                ' InitializeCommand and FillDataSet.
                If strMasterTag.ToUpper = "IMPORT" Then
                    dsInfo = SP_Imports(strConstring, dsInfo, strDbType)
                    Return dsInfo
                ElseIf strMasterTag.ToUpper = "ALWD_MASTER" Then
                ElseIf strMasterTag.ToUpper = "ONDUTY_ENTRY" Then
                    ' Access on-duty data comes from sp_Onduty_Emp with the connection string and
                    ' user, and also returns early.
                    dsInfo = sp_Onduty_Emp(strConstring, intCurrent_User, strDbType)
                    Return dsInfo
                Else
                    ' Other Access tags have their query prepared by ACCESS_Get_Master_info_Qry
                    ' before the shared command and fill steps below.
                    ACCESS_Get_Master_info_Qry(intEmpId)
                End If
            Else
                ' Any strDbType other than SQL or ACCESS, such as ORACLE, goes to
                ' Oracle_Get_Master_info_Qry before the shared steps.
                Oracle_Get_Master_info_Qry(intEmpId)
            End If
            ' Runs only after the branch above has prepared the query. FillDataSet is then given
            ' dsInfo with the table name Master_info, so callers find the result under that name.
            InitializeCommand(strDbType)
            FillDataSet(dsInfo, "Master_info", strDbType)
        Catch ex As Exception
            ' Callers get a plain Exception with the original message. Its InnerException is the
            ' caught exception's own inner exception, not the caught exception, so the original
            ' type is not kept.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        ' Returns dsInfo for the SQL Server path and the other paths that did not return early.
        Return dsInfo
    End Function

End Class
