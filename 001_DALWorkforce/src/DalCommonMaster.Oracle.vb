Imports Oracle.DataAccess.Client

Partial Public Class DalCommonMaster
    Inherits DALBase

    ''' <summary>
    ''' GetMaster_Info's queries in Oracle's SQL, for any database type other than SQL Server and
    ''' Access: the SQL Server branch tag for tag, with NVL, ||, to_char, extract and trunc in place of
    ''' isnull, +, convert, year/month/day and casts to date. The values that SQL Server pastes into
    ''' the text are bound instead, in the order their placeholders stand (lstValue; ODP.NET binds by
    ''' position). Where SQL Server runs a stored procedure, the Oracle procedure of that name is
    ''' called with the same arguments and returns its rows through the strCur ref cursor.
    ''' </summary>
    Private Sub Oracle_Get_Master_info_Qry(Optional ByVal intEmpId As Integer = 0)
        ' Picks one query or stored-procedure name for the current master tag and prepares an
        ' Oracle command with the values it needs. It reads the shared fields strMasterTag,
        ' intCurrent_User and the intEmpId argument, and writes SQL; the SELECT_* tags also
        ' rewrite strMasterTag itself. A long If/ElseIf chain compares the tag, mostly
        ' upper-cased, and the first matching branch sets SQL. Each branch also pushes its bind
        ' values into lstValue and, for procedures, sets blnCursor. After the chain,
        ' InitializeCommand("ORACLE") is called and each collected value becomes an input
        ' parameter in list order, followed by the output cursor when one is needed. Nothing is
        ' executed here: running the command and reading its rows is left to the caller.
        Dim lstValue As New List(Of Object)
        ' Set to True only together with a procedure name in SQL. It is the sole signal that the
        ' text is a procedure rather than a SELECT, and it makes the tail of the method append the
        ' strCur output cursor after all the input values.
        Dim blnCursor As Boolean
        ' Holds a short code derived from the tag in the FILL_* and loan/advance branches. It is
        ' then either bound into the query or passed to a procedure. It stays empty for every
        ' other tag.
        Dim strMstTagType As String = ""
        Try
                ' Each test upper-cases strMasterTag, so "empmst" and "EMPMST" reach the same
                ' branch. The procedure receives intEmpId first and intCurrent_User second.
                ' Binding is by position, so this order has to match the procedure's parameter
                ' order, not the names.
                If strMasterTag.ToUpper = "EMPMST" Then
                    SQL = "SP_GetEmployee_BranchWise" : lstValue.AddRange(New Object() {intEmpId, intCurrent_User}) : blnCursor = True
                ElseIf strMasterTag.ToUpper = "EMPMST_SELECTED" Then
                    ' A single input, the employee id, followed by the cursor.
                    SQL = "Sp_Get_SelectedEmploye" : lstValue.AddRange(New Object() {intEmpId}) : blnCursor = True
                ElseIf strMasterTag.ToUpper = "RELEASE" Then
                    ' Rows are sorted by rel_id descending and the row-limiting clause keeps only
                    ' the first, which is the highest rel_id. An empty release_info table yields
                    ' an empty result rather than an error.
                    SQL = "select rel_id,rel_version,rel_date,remarks from release_info order by rel_id desc fetch first 1 rows only"
                ElseIf strMasterTag.ToUpper = "ATTENDANCE_PROCESS" Then
                    ' Takes no input values. The only parameter added later is the strCur output
                    ' cursor.
                    SQL = "Attendance_Process" : blnCursor = True
                ElseIf strMasterTag.ToUpper = "ROLE" Then
                    ' The 'Assign' and 'View' columns are constant text that is repeated on every
                    ' returned row. The tag itself is the tag_type filter value.
                    SQL = "Select NVL(id,0) as id, NVL(name,'') as name, NVL(disp_name,'') disp_name, NVL(remarks,'') as remarks,'Assign' as" & _
                        " assign,'View' as view_rights from emp_common_master where tag_type=:strMasterTag"
                    ' One value fills the one placeholder. The VB test matched the tag
                    ' case-insensitively, but the value bound here keeps the caller's casing, so
                    ' the tag_type comparison in Oracle uses exactly the text the caller set.
                    lstValue.AddRange(New Object() {strMasterTag})
                ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "REPORTGROUPMASTER" Or strMasterTag.ToUpper = "LOANTYPE" Or strMasterTag.ToUpper = "RELATIONSHIP" Then
                    ' Only DEPARTMENT and DESIGNATION are limited by permission, and only when
                    ' intCurrent_User is above 1. A user id of 0 or 1 therefore sees every row,
                    ' and so does any user for the other tags in this group.
                    If intCurrent_User > 1 And (strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION") Then
                        ' The inner join keeps only masters that have a user_app_permission row
                        ' for this user and tag. A master with two matching permission rows would
                        ' be returned twice.
                        SQL = "Select NVL(a.id,0) as id, NVL(a.name,'') as name, NVL(a.disp_name,'') as disp_name, NVL(a.remarks,'') as remarks," & _
                            "NVL(a.without_pay,'No') as without_pay,NVL(a.is_maternity,'No') as is_maternity from emp_common_master a inner join" & _
                            " user_app_permission c on (c.master_id = a.id and c.userid = :intCurrent_User and c.master_tag=:strMasterTag ) where" & _
                            " a.tag_type=:strMasterTag"
                        ' The text holds three placeholders in the order :intCurrent_User,
                        ' :strMasterTag, :strMasterTag. The tag is pushed twice because each
                        ' occurrence takes its own positional value. For example, user 5 and
                        ' DEPARTMENT bind :p0=5, :p1="DEPARTMENT" and :p2="DEPARTMENT".
                        lstValue.AddRange(New Object() {intCurrent_User, strMasterTag, strMasterTag})
                    Else
                        ' The left join keeps masters that have no leave_tag_id, and NVL then
                        ' reports their leave_type as 0. Note that the tag_type filter is
                        ' unqualified here.
                        SQL = "Select NVL(a.id,0) as id, NVL(a.name,'') as name, NVL(a.disp_name,'') disp_name, NVL(a.remarks,'') as remarks," & _
                            "NVL(a.without_pay,'No') as without_pay,NVL(a.is_maternity,'No') as is_maternity,NVL(b.leave_type ,0)as leave_type from" & _
                            " emp_common_master a left outer join leavetypetag b on a.leave_tag_id =b.id where tag_type=:strMasterTag"
                        ' One value for the single :strMasterTag.
                        lstValue.AddRange(New Object() {strMasterTag})
                    End If
                ElseIf strMasterTag.ToUpper = "USERACCESS" Then
                    ' The 'ROLE' filter is a literal in the text, so no value is pushed. The list
                    ' comes out the same no matter which user asks.
                    SQL = "Select NVL(id,0) as id, NVL(name,'') as name, NVL(disp_name,'') disp_name, NVL(remarks,'') as remarks from" & _
                        " emp_common_master where tag_type='ROLE'"
                ElseIf strMasterTag.ToUpper = "BRANCH" Then
                    ' Here only user 1 takes the unrestricted query. Every other value, including
                    ' 0, goes through the permission join. That is a stricter test than the "> 1"
                    ' used for DEPARTMENT.
                    If intCurrent_User = 1 Then
                        ' The address column chains parts with ||. Each CASE adds a part bare when
                        ' every earlier part is empty, with ", " (or "-" for the pin) when it has
                        ' text, and nothing when it is empty. Emptiness is tested with
                        ' NVL(length(x),0)=0 because Oracle treats '' as NULL, and length of NULL
                        ' is NULL. Trace: L1='A St', L2 null, city 'X', state null, pin '123',
                        ' country 'Y' gives 'A St ' then ', X', then nothing, then '-123', then ',
                        ' Y'.
                        SQL = "select NVL(a.id,0) id,NVL(a.name,'') name, NVL(a.branch_phoneno,'') branch_phoneno,NVL(a.branch_mobileno,'')" & _
                            " branch_mobileno,NVL(a.branch_email,'') branch_email, NVL(a.addressL1,'') || ' ' || NVL(a.addressL2,'') || case when" & _
                            " (NVL(length(a.addressL1),0)=0 and NVL(length(a.addressL2),0)=0) then NVL(b.name,'') when length(b.name)>0 then ', ' ||" & _
                            " NVL(b.name,'') else '' end || case when (NVL(length(a.addressL1),0)=0 and NVL(length(a.addressL2),0)=0 and" & _
                            " NVL(length(b.name),0)=0) then NVL(c.name,'') when length(c.name)>0 then ', ' || NVL(c.name,'') else '' end || case" & _
                            " when (NVL(length(a.addressL1),0)=0 and NVL(length(a.addressL2),0)=0 and NVL(length(b.name),0)=0 and NVL(length(c.name)," & _
                            "0)=0) then NVL(a.pin_code,'') when length(a.pin_code)>0 then '-' || NVL(a.pin_code,'') else '' end || case when" & _
                            " (NVL(length(a.addressL1),0)=0 and NVL(length(a.addressL2),0)=0 and NVL(length(b.name),0)=0 and NVL(length(c.name),0)=0" & _
                            " and NVL(length(a.pin_code),0)=0) then NVL(d.name,'') when length(d.name)>0 then ', ' || NVL(d.name,'') else '' end" & _
                            " address, NVL(a.remarks,'') remarks,NVL(a.addressL1,'') addressL1, NVL(a.addressL2,'') addressL2, NVL(d.name,'')" & _
                            " country_id,NVL(c.name,'') state_id,NVL(b.name,'') city_id,NVL(a.pin_code,'') pin_code,NVL(auto_series,'') as" & _
                            " auto_series,NVL(prefix,'') as prefix,NVL(suffix,'') as suffix,NVL(start_no,1) as start_no,NVL(numeric_width,0) as" & _
                            " numeric_width,NVL(pad_char,'0') as pad_char,NVL(pf_alwd,'') as pf_alwd,NVL(pf_no,'') as pf_no,NVL(pf_startfrom,'') as" & _
                            " pf_startfrom,NVL(pf_office,'') as pf_office,NVL(esic_alwd,'') as esic_alwd,NVL(esic_no,'') as esic_no," & _
                            "NVL(esic_startfrom,'') as esic_startfrom,NVL(esic_office,'') as esic_office from branch_master a left outer join" & _
                            " country_state_city b on a.city_id=b.id and b.tag_type='city' left outer join country_state_city c on a.state_id=c.id" & _
                            " and c.tag_type='state' left outer join country_state_city d on a.country_id=d.id and d.tag_type='country'"
                    Else
                        ' Same columns and address logic as the unrestricted query. The extra
                        ' inner join keeps only branches listed for this user under the literal
                        ' master_tag 'branch'.
                        SQL = "select NVL(a.id,0) id,NVL(a.name,'') name, NVL(a.branch_phoneno,'') branch_phoneno,NVL(a.branch_mobileno,'')" & _
                            " branch_mobileno,NVL(a.branch_email,'') branch_email, NVL(a.addressL1,'') || ' ' || NVL(a.addressL2,'') || case when" & _
                            " (NVL(length(a.addressL1),0)=0 and NVL(length(a.addressL2),0)=0) then NVL(b.name,'') when length(b.name)>0 then ', ' ||" & _
                            " NVL(b.name,'') else '' end || case when (NVL(length(a.addressL1),0)=0 and NVL(length(a.addressL2),0)=0 and" & _
                            " NVL(length(b.name),0)=0) then NVL(c.name,'') when length(c.name)>0 then ', ' || NVL(c.name,'') else '' end || case" & _
                            " when (NVL(length(a.addressL1),0)=0 and NVL(length(a.addressL2),0)=0 and NVL(length(b.name),0)=0 and NVL(length(c.name)," & _
                            "0)=0) then NVL(a.pin_code,'') when length(a.pin_code)>0 then '-' || NVL(a.pin_code,'') else '' end || case when" & _
                            " (NVL(length(a.addressL1),0)=0 and NVL(length(a.addressL2),0)=0 and NVL(length(b.name),0)=0 and NVL(length(c.name),0)=0" & _
                            " and NVL(length(a.pin_code),0)=0) then NVL(d.name,'') when length(d.name)>0 then ', ' || NVL(d.name,'') else '' end" & _
                            " address, NVL(a.remarks,'') remarks,NVL(a.addressL1,'') addressL1, NVL(a.addressL2,'') addressL2, NVL(d.name,'')" & _
                            " country_id,NVL(c.name,'') state_id,NVL(b.name,'') city_id,NVL(a.pin_code,'') pin_code,NVL(auto_series,'') as" & _
                            " auto_series,NVL(prefix,'') as prefix,NVL(suffix,'') as suffix,NVL(start_no,1) as start_no,NVL(numeric_width,0) as" & _
                            " numeric_width,NVL(pad_char,'0') as pad_char,NVL(pf_alwd,'') as pf_alwd,NVL(pf_no,'') as pf_no,NVL(pf_startfrom,'') as" & _
                            " pf_startfrom,NVL(pf_office,'') as pf_office,NVL(esic_alwd,'') as esic_alwd,NVL(esic_no,'') as esic_no," & _
                            "NVL(esic_startfrom,'') as esic_startfrom,NVL(esic_office,'') as esic_office from branch_master a left outer join" & _
                            " country_state_city b on a.city_id=b.id and b.tag_type='city' left outer join country_state_city c on a.state_id=c.id" & _
                            " and c.tag_type='state' left outer join country_state_city d on a.country_id=d.id and d.tag_type='country' inner join" & _
                            " user_app_permission e on (e.master_id = a.id and e.userid = :intCurrent_User and e.master_tag='branch')"
                        ' One value for the single :intCurrent_User placeholder.
                        lstValue.AddRange(New Object() {intCurrent_User})
                    End If
                ElseIf strMasterTag.ToUpper = "CSC" Or strMasterTag.ToUpper = "COUNTRY" Or strMasterTag.ToUpper = "STATE" Or strMasterTag.ToUpper = "CITY" Then
                    ' CSC returns every country, state and city row, with its tag_type and
                    ' parent_id and no filter, so the caller can build the hierarchy itself.
                    If strMasterTag.ToUpper = "CSC" Then
                        SQL = "Select NVL(id,0) as id, NVL(name,'') as name,NVL(tag_type,'') as tag_type, NVL(parent_id,0) parent_id from" & _
                            " country_state_city"
                    ElseIf strMasterTag.ToUpper = "COUNTRY" Then
                        ' Countries are the rows whose tag_type equals the bound tag text.
                        SQL = "Select NVL(id,0) as id, NVL(name,'') as name,NVL(remarks,'') remarks from country_state_city where" & _
                            " tag_type=:strMasterTag"
                        lstValue.AddRange(New Object() {strMasterTag})
                    ElseIf strMasterTag.ToUpper = "STATE" Then
                        ' Self-join: a state's parent_id points at its country row. Because the
                        ' join is inner, states without a matching parent row are left out.
                        SQL = "Select NVL(a.id,0) as id, NVL(a.name,'') as name, NVL(b.name,'') country, NVL(a.remarks,'') remarks from" & _
                            " country_state_city a inner join country_state_city b on a.parent_id=b.id where a.tag_type=:strMasterTag"
                        lstValue.AddRange(New Object() {strMasterTag})
                    ElseIf strMasterTag.ToUpper = "CITY" Then
                        ' Two self-joins walk city to state to country through parent_id. A city
                        ' is dropped if either link is missing.
                        SQL = "Select NVL(a.id,0) as id, NVL(a.name,'') as name, NVL(a.pin_code,'') pin_code,NVL(a.std_code,'') std_code, NVL(b.name," & _
                            "'') state, NVL(c.name,'') country, NVL(a.remarks,'') remarks from country_state_city a inner join country_state_city b" & _
                            " on a.parent_id=b.id inner join country_state_city c on b.parent_id=c.id where a.tag_type=:strMasterTag"
                        ' One value; the tag is bound once for a.tag_type.
                        lstValue.AddRange(New Object() {strMasterTag})
                    End If
                ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                    ' Lists every shift row. The shift_status CASE turns the stored value into a
                    ' Day/Night label, and the NVL calls give zero or default values for unset
                    ' fields.
                    SQL = "Select NVL(id,0) as id,NVL(name,'') as name,NVL(disp_name,'') as disp_name ,shift_start,shift_end,NVL(shift_minute,0)" & _
                        " as shift_minute ,NVL(expected_minute,0) as expected_minute,NVL(totalbreak_no,0) as totalbreak_no,apply_month,case" & _
                        " shift_status when '' then 'Night Shift' else 'Day Shift' end as shift_status,NVL(halfday_end,'01/01/1900')halfday_end," & _
                        "NVL(halfday_minwork,0)halfday_minwork,NVL(grace_before,0)grace_before,NVL(grace_after,0)grace_after from shift_master"
                ElseIf strMasterTag.ToUpper = "SHIFTGROUP" Then
                    ' Inner join to grp_master_assign, so only groups with at least one assignment
                    ' row appear. The latest applicable_month of each group is truncated to
                    ' midnight.
                    SQL = "Select distinct NVL(id,0) as id, NVL(name,'') as name, NVL(disp_name,'') as disp_name,trunc(max(applicable_month)) as" & _
                        " applicable_month from emp_common_master a inner join grp_master_assign b on a.id=b.grp_id and a.tag_type=:strMasterTag" & _
                        " group by id,name,disp_name"
                    ' One value for :strMasterTag inside the join condition.
                    lstValue.AddRange(New Object() {strMasterTag})
                ElseIf strMasterTag.ToUpper = "SHIFTGROUPDTLNEW" Then
                    ' Start and end times are formatted on a 24-hour clock: a 2:05 pm start comes
                    ' back as '14:05'. The chk and grp_id columns are constant zeros on every row.
                    SQL = "select 0 as chk, id,0 as grp_id,name,disp_name,to_char(shift_start,'hh24:mi') as start_time,to_char(shift_end," & _
                        "'hh24:mi') as end_time from shift_master"
                ElseIf strMasterTag.ToUpper = "EMP_Q" Then
                    ' Not filtered by employee. It returns the qualification rows of all
                    ' employees, each with the class name taken from emp_common_master.
                    SQL = "select NVL(b.name,'') class_name, NVL(a.college_name,'') college_name, NVL(a.marks_obtained,0) marks_obtained," & _
                        " NVL(a.grade_obtained,'') grade_obtained, NVL(a.passing_year,0) passing_year, NVL(a.employee_id,0) employee_id,sno from" & _
                        " qualification a join emp_common_master b on a.class_id=b.id where b.tag_type='QUALIFICATION'"
                ElseIf strMasterTag.ToUpper = "EMP_E" Then
                    ' Not filtered by employee. It returns every experience row, with employee_id
                    ' and sno for the caller to match on.
                    SQL = "select NVL(previous_company,'') previous_company, NVL(designation,'') designation,NVL(total_exp,0) total_exp," & _
                        " NVL(annual_salary,0) annual_salary, NVL(reason_resign,'') reason_resign, NVL(employee_id,0) employee_id,sno from" & _
                        " experience"
                ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then
                    ' Rosters with their category name and shift-group name. The inner joins drop
                    ' rosters whose category or shift group has no matching row.
                    SQL = "select distinct a.id,a.name,b.name as category_name,c.name as shift_grp_name,pattern_type,start_date,end_date," & _
                        "b.applicable_date,NVL(a.first_weekly_off,'') as first_weekly_off ,NVL(a.second_weekly_off,'') as second_weekly_off," & _
                        "NVL(on_days,'') as on_days,NVL(days_status,'') as days_status from roster_master a inner join category_master_tra b on" & _
                        " a.category_id=b.id inner join emp_common_master c on c.tag_type='shiftgroup' and c.id=a.shift_grp_id"
                ElseIf strMasterTag.ToUpper = "EMPCATEGORY_COMBO" Then
                    ' User 1 sees every category. Any other value, including 0, takes the
                    ' permission-restricted query.
                    If intCurrent_User = 1 Then
                        ' att_start_date is reduced to its day-of-month number. date_count is a
                        ' scalar subquery over the whole table, so every row carries the same
                        ' count of distinct start dates.
                        SQL = "select distinct id,name,NVL(first_weekly_off,'None') as first_weekly_off,NVL(second_weekly_off,'') as second_weekly_off," & _
                            "extract(day from NVL(att_start_date,'01/01/1900')) as att_start_date,(select count(distinct NVL(att_start_date," & _
                            "'01/01/1900')) from category_master_tra) as date_count from category_master_tra"
                    Else
                        ' Restricted to categories listed for this user under master_tag
                        ' 'CATEGORY'. The date_count subquery is still computed over every
                        ' category, not only the permitted ones.
                        SQL = "select distinct a.id,name,NVL(a.first_weekly_off,'None') as first_weekly_off,NVL(a.second_weekly_off,'') as" & _
                            " second_weekly_off,extract(day from NVL(a.att_start_date,'01/01/1900')) as att_start_date,(select count(distinct" & _
                            " NVL(att_start_date,'01/01/1900')) from category_master_tra) as date_count from category_master_tra a inner join" & _
                            " user_app_permission c on c.master_id = a.id and c.userid = :intCurrent_User and c.master_tag='CATEGORY'"
                        ' One value for :intCurrent_User.
                        lstValue.AddRange(New Object() {intCurrent_User})
                    End If
                ElseIf strMasterTag.ToUpper = "COMPMST" Then
                    ' Again only user 1 bypasses the permission join. All other ids, including 0,
                    ' go to the restricted query.
                    If intCurrent_User = 1 Then
                        ' The address joins the lines with ' ' and adds each of city, state, pin
                        ' and country only when its length is positive, each behind its own
                        ' separator and an extra space. For example, lines 'A' and 'B' with only
                        ' city 'X' set give 'A B ' + ', X' followed by the spaces of the empty
                        ' parts. login_name falls back to 'Any' when a company has no matching
                        ' user.
                        SQL = "select a.id,NVL(code,'') code, NVL(company_nm,'') company_nm,NVL(addressL1,'') || ' ' || NVL(addressL2,'') || ' ' ||" & _
                            " case when length(city_nm)>0 then ', ' || NVL(city_nm,'') else '' end || ' ' || case when length(state_nm)>0 then ', '" & _
                            " || NVL(state_nm,'') else '' end || ' ' || case when length(pin_code)>0 then '- ' || NVL(pin_code,'') else '' end || '" & _
                            " ' || case when length(country_nm)>0 then ', ' || NVL(country_nm,'') else '' end as address, NVL(addressL1,'')" & _
                            " addressL1,NVL(addressL2,'') addressL2,NVL(country_nm,'') country_nm,NVL(state_nm,'')state_nm,NVL(city_nm,'')city_nm," & _
                            "NVL(pin_code,'') pin_code, NVL(phone_no,'')phone_no ,NVL(email_id,'') email_id,NVL(website,'')website,NVL(tin_no,'')" & _
                            " tin_no, NVL(pan_no,'') pan_no, NVL(comp_tag,'') comp_tag, NVL(user_id,0) user_id,NVL(pf_alwd,'') as pf_alwd,NVL(pf_no," & _
                            "'') as pf_no,NVL(pf_startfrom,'') as pf_startfrom,NVL(pf_office,'') as pf_office,NVL(esic_alwd,'') as esic_alwd," & _
                            "NVL(esic_no,'') as esic_no,NVL(esic_startfrom,'') as esic_startfrom,NVL(esic_office,'') as esic_office,NVL(a.emplr_name," & _
                            "'') as emplr_name,NVL(a.emplr_desig,'') as emplr_desig,NVL(a.emplr_addrs,'') as emplr_addrs,NVL(b.login_name,'Any')" & _
                            " user_name from company_detail a left outer join login_info b on a.user_id=b.id"
                    Else
                        ' Same columns as the unrestricted query, limited by a join to companies
                        ' listed for this user under master_tag 'company'.
                        SQL = "select a.id,NVL(code,'') code, NVL(company_nm,'') company_nm,NVL(addressL1,'') || ' ' || NVL(addressL2,'') || ' ' ||" & _
                            " case when length(city_nm)>0 then ', ' || NVL(city_nm,'') else '' end || ' ' || case when length(state_nm)>0 then ', '" & _
                            " || NVL(state_nm,'') else '' end || ' ' || case when length(pin_code)>0 then '- ' || NVL(pin_code,'') else '' end || '" & _
                            " ' || case when length(country_nm)>0 then ', ' || NVL(country_nm,'') else '' end as address, NVL(addressL1,'')" & _
                            " addressL1,NVL(addressL2,'') addressL2,NVL(country_nm,'') country_nm,NVL(state_nm,'')state_nm,NVL(city_nm,'')city_nm," & _
                            "NVL(pin_code,'') pin_code, NVL(phone_no,'')phone_no ,NVL(email_id,'') email_id,NVL(website,'')website,NVL(tin_no,'')" & _
                            " tin_no, NVL(pan_no,'') pan_no, NVL(comp_tag,'') comp_tag, NVL(user_id,0) user_id,NVL(pf_alwd,'') as pf_alwd,NVL(pf_no," & _
                            "'') as pf_no,NVL(pf_startfrom,'') as pf_startfrom,NVL(pf_office,'') as pf_office,NVL(esic_alwd,'') as esic_alwd," & _
                            "NVL(esic_no,'') as esic_no,NVL(esic_startfrom,'') as esic_startfrom,NVL(esic_office,'') as esic_office,NVL(a.emplr_name," & _
                            "'') as emplr_name,NVL(a.emplr_desig,'') as emplr_desig,NVL(a.emplr_addrs,'') as emplr_addrs, NVL(b.login_name,'Any')" & _
                            " user_name from company_detail a left outer join login_info b on a.user_id=b.id inner join user_app_permission c on" & _
                            " (c.master_id = a.id and c.userid = :intCurrent_User and c.master_tag='company')"
                        ' One value for :intCurrent_User.
                        lstValue.AddRange(New Object() {intCurrent_User})
                    End If
                ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then
                    ' Every leave group, with the start-month columns given a fixed default when
                    ' unset.
                    SQL = "select distinct NVL(id,0) id, NVL(group_name,'') group_name, NVL(remarks,'') remarks,NVL(start_month,'01/01/1900') as" & _
                        " start_month,NVL(year_start_month,'01/01/1900') as year_start_month from leavegroup_master"
                ElseIf strMasterTag.ToUpper = "LEAVE_GROUP_ID" Then
                    ' The join condition contains 1=2, which is never true. The result is
                    ' therefore always empty, but it carries the column layout of leave_type
                    ' followed by every leavegroup_master column.
                    SQL = "select b.disp_name as leave_type,a.* from leavegroup_master a inner join emp_common_master b on a.id=b.id and 1=2"
                ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then
                    ' The date is returned as dd/mm/yyyy text, and the 'Day' format gives the
                    ' weekday name, which Oracle blank-pads to a fixed width. Sorting uses the raw
                    ' h_date column, so the order is chronological and not the day-first order of
                    ' the formatted text.
                    SQL = "select NVL(id,0) id, NVL(name,'') name, to_char(NVL(holiday_date,'01/01/1900'),'dd/mm/yyyy') holiday_date," & _
                        " to_char(holiday_date,'Day') holiday_day, NVL(category,'') category, NVL(remarks,'') remarks,extract(year from" & _
                        " holiday_date) as holiday_year,holiday_date as h_date from holiday_master order by h_date"
                ElseIf strMasterTag.ToUpper = "HOLIDAYGROUP" Then
                    SQL = "select distinct NVL(id,0) id, NVL(group_name,'') group_name, NVL(remarks,'') remarks from holidaygroup_master"
                ElseIf strMasterTag.ToUpper = "HOLIDAY_GROUP_ID" Then
                    ' Here intEmpId carries a year number, not an employee id. Only holidays whose
                    ' date falls in that year are listed, each with constant id 0 and chk 0.
                    SQL = "select distinct 0 id, NVL(a.id,0) holiday_id, 0 as chk, NVL(a.name,'') name, NVL(a.holiday_date,'01/01/1900')" & _
                        " holiday_date,to_char(a.holiday_date,'Day') holiday_day, NVL(a.category,'') category from holiday_master a left outer" & _
                        " join holidaygroup_master b on a.id=b.holiday_id where extract(year from a.holiday_date)=:intEmpId order by holiday_date"
                    ' One value, the year, for :intEmpId.
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "CATEGORY" Then
                    ' All categories, with 'None' or a fixed date filled in for unset columns.
                    SQL = "select distinct NVL(id,0) id,NVL(name,'') name, NVL(applicable_date,'01/01/1900') applicable_date, NVL(first_weekly_off," & _
                        "'None') first_weekly_off, NVL(second_weekly_off,'None') second_weekly_off, NVL(remarks,'') remarks,NVL(att_start_date," & _
                        "'01/01/1900') as att_start_date,NVL(probation_month,0) as probation_month from category_master_tra"
                ElseIf strMasterTag.ToUpper = "CATEGORY_ID" Then
                    ' disp_pos is returned twice, once as disp_pos and once as rule_id, so both
                    ' columns hold the same number on every row.
                    SQL = "select NVL(id,0) id,NVL(disp_pos,0) disp_pos, NVL(disp_pos,0) rule_id, NVL(applied,0) applied, NVL(name,'') as" & _
                        " rule_name,NVL(time_value,0) time_value, NVL(deduct_value,'') deduct_value from category_rules order by disp_pos"
                ElseIf strMasterTag.ToUpper = "USER" Then
                    ' The UNION adds a synthetic row with id 0 and the login 'Any' taken from
                    ' dual. UNION also drops duplicate rows from the combined result.
                    SQL = "select NVL(id,0) id, NVL(login_name,'') login_name,NVL(user_password,'') user_password from login_info union select 0" & _
                        " as id, 'Any' as login_name,'' as user_password from dual"
                ElseIf strMasterTag.ToUpper = "ONDUTY_ENTRY" Or strMasterTag.ToUpper = "EMP_REIMBURSE" Then
                    ' Two tags share one procedure, which takes only the current user id.
                    SQL = "SP_Onduty_Emp" : lstValue.AddRange(New Object() {intCurrent_User}) : blnCursor = True
                ElseIf strMasterTag.ToUpper = "COMP_RULES" Then
                    ' Rows with id 1 or lower are excluded. Every returned row starts with chk 0
                    ' and the constant value 'No'.
                    SQL = "select 0 as chk, id,disp_pos,NVL(name,'') name, 'No' value from company_rules where id>1 order by disp_pos"
                ElseIf strMasterTag.ToUpper = "SELECT_COMPANY" Then
                    ' User 1 gets every company. Everyone else gets only companies granted under
                    ' 'company'. chk is 1, so each row comes back preselected.
                    If intCurrent_User = 1 Then
                        SQL = "select distinct 1 as chk, NVL(a.company_nm,'') company_nm, NVL(a.id,0) id from company_detail a"
                    Else
                        SQL = "select distinct 1 as chk, NVL(a.company_nm,'') company_nm, NVL(a.id,0) id from company_detail a inner join" & _
                            " user_app_permission c on (c.master_id = a.id and c.userid = :intCurrent_User and c.master_tag='company')"
                        ' One value for :intCurrent_User.
                        lstValue.AddRange(New Object() {intCurrent_User})
                    End If
                ElseIf strMasterTag.ToUpper = "SELECT_BRANCH" Then
                    ' Same split as SELECT_COMPANY, applied to branches under master_tag 'branch'.
                    If intCurrent_User = 1 Then
                        SQL = "select 1 as chk, NVL(name,'') name, NVL(id,0) id from branch_master"
                    Else
                        SQL = "select 1 as chk, NVL(a.name,'') name, NVL(a.id,0) id from branch_master a inner join user_app_permission e on" & _
                            " e.master_id = a.id and e.userid = :intCurrent_User and e.master_tag='branch'"
                        ' One value for :intCurrent_User.
                        lstValue.AddRange(New Object() {intCurrent_User})
                    End If
                ElseIf strMasterTag.ToUpper = "SELECT_DEPARTMENT" Or strMasterTag.ToUpper = "SELECT_SHIFTGROUP" Or strMasterTag.ToUpper = "SELECT_DESIGNATION" Or strMasterTag.ToUpper = "SELECT_GRADE" Or strMasterTag.ToUpper = "SELECT_BLOODGROUP" Or strMasterTag = "SELECT_NATIONALITY" Or strMasterTag = "SELECT_RELIGION" Or strMasterTag = "SELECT_SOCIALSTATUS" Then
                    ' strMasterTag is a field, not a local. The base tag written here stays in
                    ' place after the method returns, so later readers of strMasterTag see, for
                    ' example, "DESIGNATION" rather than "SELECT_DESIGNATION". SELECT_DEPARTMENT
                    ' is the one that falls through to the Else.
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
                        strMasterTag = "DEPARTMENT"
                    End If
                    ' The restriction is checked against the rewritten tag. It therefore applies
                    ' to SELECT_DEPARTMENT and SELECT_DESIGNATION for users above 1, just as in
                    ' the plain DEPARTMENT branch.
                    If intCurrent_User > 1 And (strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION") Then
                        ' The text is built in two pieces, and the values for each piece are
                        ' pushed right after it, so the list keeps the order :intCurrent_User,
                        ' :strMasterTag, :strMasterTag. For user 4 with SELECT_DESIGNATION: :p0=4,
                        ' :p1="DESIGNATION", :p2="DESIGNATION".
                        SQL = "select 1 as chk, NVL(a.name,'') name, NVL(a.id,0) id from emp_common_master a inner join user_app_permission c on" & _
                            " (c.master_id = a.id and c.userid = :intCurrent_User and c.master_tag=:strMasterTag )"
                        lstValue.AddRange(New Object() {intCurrent_User, strMasterTag})
                        ' Appended straight after the closing parenthesis of the join condition;
                        ' SQL needs no space between ')' and 'where'.
                        SQL &= "where a.tag_type=:strMasterTag"
                        lstValue.AddRange(New Object() {strMasterTag})
                    Else
                        ' Unrestricted form: chk 1 preselects every row of the rewritten tag.
                        SQL = "select 1 as chk, NVL(name,'') name, NVL(id,0) id from emp_common_master where tag_type=:strMasterTag"
                        lstValue.AddRange(New Object() {strMasterTag})
                    End If
                ElseIf strMasterTag.ToUpper = "REP_EMP_LIST" Then
                    ' In this branch intEmpId is a selector, not an employee id. 101, 102, 103 and
                    ' 104 pass the text "ESIC", "PF", "LOAN" and "PT" as the second procedure
                    ' argument. For example, 103 gives :p0=user as Int32 and :p1="LOAN" as
                    ' Varchar2, followed by the cursor.
                    If intEmpId = 101 Then
                        SQL = "SP_Employee_Report" : lstValue.AddRange(New Object() {intCurrent_User, "ESIC"}) : blnCursor = True
                    ElseIf intEmpId = 102 Then
                        SQL = "SP_Employee_Report" : lstValue.AddRange(New Object() {intCurrent_User, "PF"}) : blnCursor = True
                    ElseIf intEmpId = 103 Then
                        SQL = "SP_Employee_Report" : lstValue.AddRange(New Object() {intCurrent_User, "LOAN"}) : blnCursor = True
                    ElseIf intEmpId = 104 Then
                        SQL = "SP_Employee_Report" : lstValue.AddRange(New Object() {intCurrent_User, "PT"}) : blnCursor = True
                    Else
                        ' Any other intEmpId passes only the user id, so the procedure receives
                        ' one input plus the cursor.
                        SQL = "SP_Employee_Report" : lstValue.AddRange(New Object() {intCurrent_User}) : blnCursor = True
                    End If
                ElseIf strMasterTag.ToUpper = "IMPORT" Then
                    ' No inputs; the procedure's only parameter is the cursor.
                    SQL = "SP_Imports" : blnCursor = True
                ElseIf strMasterTag.ToUpper = "IMPDEVEMP" Then
                    SQL = "SP_ImpDevEmployee" : blnCursor = True
                ElseIf strMasterTag.ToUpper = "FILL_COMBO_ROSTER" Then
                    ' Start and end dates come back as dd/mm/yyyy text. The inner joins drop
                    ' rosters that have no matching category or shift group.
                    SQL = "select distinct a.id,a.name,NVL(a.category_id,0)category_id,NVL(a.shift_grp_id,0) shift_grp_id,to_char(start_date," & _
                        "'dd/mm/yyyy') as start_date,to_char(end_date,'dd/mm/yyyy') as end_date from roster_master a inner join" & _
                        " category_master_tra b on a.category_id=b.id inner join emp_common_master c on c.tag_type='shiftgroup' and" & _
                        " c.id=a.shift_grp_id"
                ElseIf strMasterTag.ToUpper = "FILL_EMPALW" Then
                    ' trunc(sysdate,'MM') is the first day of the current month, so a run on the
                    ' 17th returns the 1st of that month. The bound id is selected as a column, so
                    ' every row carries it. The pay group is the fixed b.id=1.
                    SQL = "select trunc(sysdate,'MM') AS month_date,:intEmpId as employee_id,a.id as alw_id,a.name as alw_name,a.tag_type as" & _
                        " alw_nature,a.calculation_base as calc_type,b.amount as alw_amount,0 as alw_value from allowance_master a right join" & _
                        " paygroup_master b on a.id=b.alw_id where a.tag_type='E' and b.id=1"
                    ' One value for the single :intEmpId.
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "FILL_EMPDED" Then
                    ' For the row named 'EPF' the amount is ac01 plus emplr_contr_ac01 from the
                    ' employee's emp_pf_tra row: 1800 and 550 give 2350. If either is null the sum
                    ' is null and NVL makes it 0. Every other deduction gets 0.
                    SQL = "select trunc(sysdate,'MM') AS month_date,:intEmpId as employee_id,id as alw_id,name as alw_name,tag_type as alw_nature," & _
                        "calculation_base as calc_type,calculation_style, case when name='EPF' then NVL((b.ac01+b.emplr_contr_ac01),0) else 0" & _
                        " end as alw_amount,0 as alw_value from allowance_master left join emp_pf_tra b on b.emp_id=:intEmpId where tag_type='D'"
                    ' :intEmpId appears twice, once as a selected column and once in the join, so
                    ' it is pushed twice.
                    lstValue.AddRange(New Object() {intEmpId, intEmpId})
                ElseIf strMasterTag.ToUpper = "PRINT_OPTION" Then
                    ' The column list and the ordinal positions are literals, so no value is
                    ' bound. chk starts at 0 for each returned column name.
                    SQL = "select 0 as chk,column_name as field_name,ordinal_position as disp_pos from information_schema.columns where table_name" & _
                        " = 'View_EmpInfo_Report' and ordinal_position in (1,2,3,4,5,6,7,8,9,10,11,12,17,18,19,20,21,22,23,24,26,27,31,32,33,34," & _
                        "35,38,39,46)"
                ElseIf strMasterTag.ToUpper = "SELECT_SHIFT" Then
                    ' Shifts with the name of their shift group, linked through grp_master_assign
                    ' rows tagged 'SHIFTGROUPDTL'. Times are formatted as hh24:mi.
                    SQL = "select distinct 1 chk,NVL(a.name,'') shift_name,to_char(NVL(a.shift_start,'01/01/1900 00:00:000'),'hh24:mi') as" & _
                        " shift_start,to_char(NVL(a.shift_end,'01/01/1900 00:00:00'),'hh24:mi') as shift_end,NVL(c.name,'') shift_group, a.id," & _
                        "NVL(b.grp_id,0) as grp_id from shift_master a inner join grp_master_assign b on a.id=b.master_id and" & _
                        " b.tag_type='SHIFTGROUPDTL' inner join emp_common_master c on b.grp_id=c.id and c.tag_type='SHIFTGROUP'"
                ElseIf strMasterTag.ToUpper = "SELECT_DEVICE" Then
                    ' Devices sorted by the column aliased dev_id, which holds dev_code.
                    SQL = "select NVL(dev_name,'') dev_name, NVL(dev_code,'') dev_id from device_info order by dev_id"
                ElseIf strMasterTag.ToUpper = "LEAVEREP" Then
                    SQL = "select distinct disp_name ,id from emp_common_master where tag_type='leavetype' order by disp_name"
                ElseIf strMasterTag.ToUpper = "SHIFTGROUPBYDATE" Then
                    ' Only shift groups that have both an assignment row and a roster. distinct
                    ' collapses the repeats these joins produce.
                    SQL = "Select distinct NVL(a.id,0) as id, NVL(a.name,'') as name, NVL(disp_name,'') as disp_name from emp_common_master a" & _
                        " inner join grp_master_assign b on a.id=b.grp_id and a.tag_type='SHIFTGROUP' inner join roster_master c on" & _
                        " c.shift_grp_id = a.id"
                ElseIf strMasterTag.ToUpper = "EMPINROSTER" Then
                    ' row_num is the sort key. All-digit codes are left-padded with zeros to 49
                    ' characters, so '7' becomes '000…7' and sorts before '000…12', giving numeric
                    ' order. Other codes are cut to 49 characters and compared as text. Aliases
                    ' with spaces are quoted, written as doubled quotes inside the VB string.
                    SQL = "select distinct 0 as chk, a.employee_id,a.employee_code,cast(a.card_no as int) as card_no,NVL(a.employee_fname,'') || '" & _
                        " ' || NVL(a.employee_lname,'') ""Employee Name"",a.gender,to_char(a.join_date,'dd/mm/yyyy') ""Joining Date""," & _
                        "to_char(a.left_date,'dd/mm/yyyy') ""Left Date"", a.department_id, a.designation_id, a.grade_id, a.branch_id, a.comp_id," & _
                        "category_id,(Case When regexp_like(a.employee_code,'^[0-9]+$') then lpad(a.employee_code,49,'0') else" & _
                        " substr(a.employee_code,1,49) end) as row_num from employees a inner join emp_shift_schedule b on (b.employee_id =" & _
                        " a.employee_id and roster_id=:intEmpId) order by row_num"
                    ' Here intEmpId is the roster id.
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "NOTEMPINROSTER" Then
                    ' Lists employees whose category and shift group match the roster and whose
                    ' join_date is before the roster's end, with left_date equal to the fixed
                    ' literal, who have no emp_shift_schedule row dated between the roster's start
                    ' and end.
                    SQL = "select distinct 0 as chk, a.employee_id,a.employee_code,cast(a.card_no as int) as card_no,NVL(a.employee_fname,'') || '" & _
                        " ' || NVL(a.employee_lname,'') ""Employee Name"",a.gender,to_char(a.join_date,'dd/mm/yyyy') ""Joining Date""," & _
                        "to_char(a.left_date,'dd/mm/yyyy') ""Left Date"", a.department_id, a.designation_id, a.grade_id, a.branch_id, a.comp_id," & _
                        "a.category_id,(Case When regexp_like(a.employee_code,'^[0-9]+$') then lpad(a.employee_code,49,'0') else" & _
                        " substr(a.employee_code,1,49) end) as row_num from employees a inner join roster_master b on" & _
                        " (a.category_id=b.category_id and a.shift_groupid=b.shift_grp_id) where b.id=:intEmpId and (a.join_date<b.end_date and" & _
                        " left_date=to_date('1900-01-01','yyyy-mm-dd')) and not exists (select distinct p.employee_id from emp_shift_schedule p" & _
                        " where p.employee_id=a.employee_id and p.month_date between b.start_date"
                    ' The value is pushed before the tail is appended. The tail has no
                    ' placeholder, so the single :intEmpId still lines up with :p0.
                    lstValue.AddRange(New Object() {intEmpId})
                    SQL &= "and b.end_date ) order by row_num"
                ElseIf strMasterTag.ToUpper = "FRMBACKUPFINGRE" Then
                    ' Every device with the name of its branch. The raw Dev_Location is also
                    ' returned as Branch_id, and each row has chk 0.
                    SQL = "select 0 as chk, Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,Dev_Direction,Dev_ConType,Brand,Dev_Type," & _
                        "Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,Dev_Location as Branch_id,Product," & _
                        "server_ip,UniqueId,BIndex,IsCloud,dev_sno from Device_info a inner join branch_master b on a.Dev_Location=b.id Order by" & _
                        " Dev_Name"
                ElseIf strMasterTag.ToUpper = "DEVPUNCHDOWN" Then
                    ' Same device list, but without devices whose BIndex equals 8.
                    SQL = "select 0 as chk, Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,Dev_Direction,Dev_ConType,Brand,Dev_Type," & _
                        "Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,Dev_Location as Branch_id,Product," & _
                        "server_ip,UniqueId,BIndex,IsCloud,dev_sno from Device_info a inner join branch_master b on a.Dev_Location=b.id and" & _
                        " BIndex<>8 Order by Dev_Name"
                ElseIf strMasterTag.ToUpper = "HOLIDAY_YEAR" Then
                    ' Distinct years that have holidays, newest first.
                    SQL = "select distinct extract(year from holiday_date) as holiday_year from holiday_master order by holiday_year desc"
                ElseIf strMasterTag.ToUpper = "SELECT_USER" Then
                    ' Users with an id above 1 that have no user_app_permission rows at all. If
                    ' the subquery ever returned a NULL userid, NOT IN would match nothing and the
                    ' list would come back empty.
                    SQL = "select distinct 0 as chk, NVL(login_name,'') name, NVL(id,0) id from Login_info where id>1 and id not in (select" & _
                        " distinct userid from user_app_permission)"
                ElseIf strMasterTag.ToUpper = "SELECT_CATEGORY" Then
                    SQL = "select distinct 1 as chk, NVL(name,'') name, NVL(id,0) id from category_master_tra"
                ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then
                    ' One row per user that has any permission row, with the login name.
                    SQL = "select distinct a.userid,b.login_name from user_app_permission a inner join login_info b on a.userid=b.id"
                ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                    ' Template dates are formatted as dd/mm/yyyy text.
                    SQL = "select id,name,to_char(from_date,'dd/mm/yyyy') as from_date,to_char(to_date,'dd/mm/yyyy') as to_date,template_details," & _
                        "remarks from Template_Master"
                ElseIf strMasterTag.ToUpper = "SELECT_MEMO" Then
                    SQL = "select 1 as chk, NVL(name,'') name, NVL(id,0) id from template_master"
                ElseIf strMasterTag.ToUpper = "BULK_UPDATE_EMP_LIST" Then
                    ' The employee list for bulk editing. Display aliases with spaces go out
                    ' quoted, and the left joins keep employees whose branch, department,
                    ' designation or grade is missing.
                    SQL = "select distinct 1 as chk, NVL(a.employee_code,'') ""Employee Code"",NVL(a.card_no,'')""Card No"",NVL(a.employee_fname," & _
                        "'') || ' ' || NVL(a.employee_lname,'') ""Employee Name"", NVL(a.father_fname,'') || ' ' || NVL(a.father_lname,'')" & _
                        " ""Father Name"", NVL(b.name,'') Branch, NVL(c.name,'') Department, NVL(d.name,'') Designation,NVL(e.name,'') Grade," & _
                        " to_char(a.birth_date,'dd/mm/yyyy') ""Birth Date"", to_char(a.join_date,'dd/mm/yyyy') ""Joining Date"", a.gender as" & _
                        " Gender, NVL(employment_type,'') ""Employment Type"",NVL(a.employee_id,'') employee_id, NVL(a.branch_id,'') branch_id," & _
                        "NVL(a.department_id,'') department_id, NVL(a.left_date,'') ""Left Date"",NVL(a.comp_id,'') comp_id,NVL(a.designation_id," & _
                        "'') designation_id,NVL(a.grade_id,'') grade_id from employees a left outer join branch_master b on a.branch_id = b.id" & _
                        " left outer join emp_common_master c on a.department_id = c.id left outer join emp_common_master d on a.designation_id" & _
                        " = d.id left outer join emp_common_master e on a.grade_id=e.id left outer join company_detail f on a.comp_id=f.id"
                ElseIf strMasterTag.ToUpper = "SELECT_EMPLOYEE_GROUP" Then
                    SQL = "select distinct NVL(name ,'') name,NVL(id,'')id from category_master_tra"
                ElseIf strMasterTag.ToUpper = "SELECT_HOLIDAYGROUP" Then
                    ' The HAVING clause keeps only groups with a positive id.
                    SQL = "select NVL(group_name,'') name ,NVL(id,'') id from holidaygroup_master group by group_name,id having id>0"
                ElseIf strMasterTag.ToUpper = "CHECK_DATES" Then
                    ' The raw date columns of one employee, chosen by intEmpId.
                    SQL = "select employee_code,birth_date ,join_date,confirm_date,resig_date,retire_date,Marriage_Date,left_date from employees" & _
                        " where employee_id = :intEmpId"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "REPORTGROUPCONFIG" Then
                    SQL = "select id,name,shortname,reportconfig_id,empconfig_id,withdate,tag_type from ReportGroupMain order by name"
                ElseIf strMasterTag.ToUpper = "EMAILCONFIQ" Then
                    SQL = "SELECT id,sender,mformat,host,username,password,fromAdress,smtp_server,smtp_port,is_default FROM EmailSetup"
                ElseIf strMasterTag.ToUpper = "SCHEDULER" Then
                    ' A type of 'SMSEMAIL' is shown as 'SMS & Email'; any other type is shown as
                    ' stored.
                    SQL = "SELECT distinct id,short_name,name,case when type='SMSEMAIL' then 'SMS & Email' else type end as type FROM" & _
                        " scheduler_master order by type"
                ElseIf strMasterTag.ToUpper = "REPORTCONFIGTRA" Then
                    SQL = "select distinct report_groupid,name,shortname,weekdayno,tag_type,filterby,leavetype,groupby,attdevice,punchstatus," & _
                        "punchfrom from Report_Group_Tra order by name"
                ElseIf strMasterTag.ToUpper = "REPORTTRANS" Then
                    SQL = "select distinct report_groupid,name,shortname,0 as chk from Report_Group_Tra order by name"
                ElseIf strMasterTag.ToUpper = "REPORTEMPTRANS" Then
                    SQL = "select distinct id,name,shortname,0 as chk from ReportGroupEmpRelation order by name"
                ElseIf strMasterTag.ToUpper = "REPORTGROUPEMP" Then
                    SQL = "select distinct id,name,shortname from ReportGroupEmpRelation order by name"
                ElseIf strMasterTag.ToUpper = "APP_RULES" Then
                    SQL = "select applied as chk,id,disp_pos,name,value from App_Config order by disp_pos"
                ElseIf strMasterTag.ToUpper = "EMPMSTT" Then
                    ' A procedure with no inputs, returning its rows through the cursor.
                    SQL = "spp_getEmployeeeOnWorking" : blnCursor = True
                ElseIf strMasterTag.ToUpper = "USERAPPROVER" Then
                    ' Logins not yet used as emp_userid in tbl_approvelmaster. The left join keeps
                    ' logins that have no linked employee, giving blank code and name. The same
                    ' NOT IN caveat about NULLs in the subquery applies.
                    SQL = "select a.id,NVL(b.employee_code,'') as employee_code,NVL(b.card_no,'') as card_no,NVL(a.login_name,'') as login_name," & _
                        "NVL((b.employee_fname || ' ' || NVL(b.employee_lname ,'')),'') as Employee_Name from Login_info a left outer join" & _
                        " employees b on a.emp_id =b.employee_id where a.id not in (select emp_userid from tbl_approvelmaster) order by" & _
                        " login_name"
                ElseIf strMasterTag.ToUpper = "APPROVER" Then
                    ' APPROVER and APPROVELMASTER_INFO both run this same procedure with no
                    ' inputs.
                    SQL = "Spp_GetInfoApprovelMaster" : blnCursor = True
                ElseIf strMasterTag.ToUpper = "APPROVELMASTER_INFO" Then
                    SQL = "Spp_GetInfoApprovelMaster" : blnCursor = True
                ElseIf strMasterTag.ToUpper = "GETEMPINFO" Then
                    SQL = "spp_Employeeinfo" : blnCursor = True
                ElseIf strMasterTag.ToUpper = "SMSCONFIQ" Then
                    SQL = "SELECT id,name,short_name,process_name,Template_tag,Process_tag,Authentication_tag,sms_body,remarks FROM tbl_SmsSetup"
                ElseIf strMasterTag.ToUpper = "TEMPLATE" Then
                    SQL = "select id,name,short_name,Process_name,Template_tag,Process_tag,mailheader,remarks from tbl_TemplateConfig"
                ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                    SQL = "select id,name,short_name,api,message,remarks from tbl_sms_api"
                ElseIf strMasterTag.ToUpper = "APIGRID" Then
                    SQL = "select mst_id,field_name ,field_value ,is_fixed,tag from tbl_smsapi_tran where mst_id= :intEmpId"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "FIELDSAMPLE" Then
                    SQL = "SP_TemplateFldView" : blnCursor = True
                ElseIf strMasterTag.ToUpper = "CUSTOM_REPORT" Then
                    SQL = "select distinct 0 as id, report_type from tbl_ReportTemplate"
                ElseIf strMasterTag.ToUpper = "REPORTTEMPLATE" Then
                    SQL = "select * from tbl_ReportTemplate"
                ElseIf strMasterTag.ToUpper = "LEAVEREP" Then
                    SQL = "select distinct disp_name ,id from emp_common_master where tag_type='leavetype' order by disp_name"
                ElseIf strMasterTag.ToUpper = "TEAM_MEMBER_INFO" Then
                    ' No inputs; only the cursor is bound.
                    SQL = "spp_Employeeinfo_Win" : blnCursor = True
                ElseIf strMasterTag.ToUpper = "EMPLEAVEFORWARD" Then
                    SQL = "SP_EmpLeaveForward" : blnCursor = True
                ElseIf strMasterTag.ToUpper = "SELECT_LEAVEGROUP" Then
                    ' No inputs; only the cursor is bound.
                    SQL = "uspGetLeaveGroup" : blnCursor = True
                ElseIf strMasterTag.ToUpper = "MASTER_LOG" Then
                    ' Both joins are left joins. A log entry with no detail rows appears once,
                    ' with blank field values, and an entry with n detail rows appears n times.
                    SQL = "select NVL(a.tran_date,'') as ""Transaction Date"", NVL(a.button_name,'') as ""Master Name"", NVL(a.tran_type,'') as" & _
                        " Action, NVL(b.field_set,'') as Field, NVL(b.prev_set_value,'') as ""Previous Value"", NVL(b.curr_set_value,'') as" & _
                        " ""Current Value"", NVL(c.login_name,'') as ""Done By"", NVL(a.status,'') as Status from tbl_log_detail a left outer" & _
                        " join tbl_log_detail_tran b on a.tran_id = b.tran_id left outer join login_info c on a.user_id = c.id"
                ElseIf strMasterTag.ToUpper = "SELECT_MASTER" Then
                    ' 'All' is selected from tbl_log_detail itself, so an empty log table returns
                    ' no rows, not even 'All'. Names have '&' removed and leading spaces trimmed,
                    ' and UNION drops duplicates.
                    SQL = "select 'All' as Master from tbl_log_detail union Select distinct ltrim(replace(button_name,'&','')) as Master from" & _
                        " tbl_log_detail"
                ElseIf strMasterTag.ToUpper = "SELECT_ALL_USERID" Then
                    SQL = "select distinct user_id as id from tbl_log_detail"
                ElseIf strMasterTag.ToUpper = "LOG_USER" Then
                    ' Only users that appear in the log, each listed once.
                    SQL = "select distinct NVL(a.login_name,'') as UserName, NVL(a.id,'') as id from login_info a inner join tbl_log_detail b on" & _
                        " a.id = b.user_id"
                ElseIf strMasterTag.ToUpper = "SELECT_USERID" Then
                    SQL = "select distinct NVL(user_id,0) as id from tbl_log_detail"
                ElseIf strMasterTag.ToUpper = "COUNT_IMPORT" Then
                    ' The tags 'EMP' and 'IMPORT' keep the two count rows distinct, so UNION
                    ' returns two rows even when the counts are equal.
                    SQL = "select count(*) as cnt, 'EMP' as tag from employees union select count(*), 'IMPORT' from tmpImport"
                ElseIf strMasterTag.ToUpper = "CATEGORY_PROCESS" Then
                    ' Here intEmpId is a category id.
                    SQL = "select distinct employee_id from employees where category_id=:intEmpId"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "LEAVEGROUP_PROCESS" Then
                    ' Here intEmpId is a leave-group id. For each employee in that group it
                    ' returns the category and the largest day-of-month of att_start_date,
                    ' counting only rules with applied=1.
                    SQL = "select b.employee_id,a.id as category_id,max(extract(day from att_start_date)) as start_day from category_master_tra a" & _
                        " inner join employees b on a.id=b.category_id inner join leavegroup_master_rules c on b.leave_group=c.leave_group where" & _
                        " b.leave_group=:intEmpId and c.applied=1 group by a.id,b.employee_id"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "EMP_SHIFTID" Then
                    ' The employee's shift id with the start and end of that shift. No row comes
                    ' back when the employee has no matching shift.
                    SQL = "select a.shift_id,b.shift_start,b.shift_end from employees a inner join shift_master b on b.id=a.shift_id and" & _
                        " employee_id=:intEmpId"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "EMP_KYC" Then
                    ' All KYC rows of one employee, chosen by intEmpId.
                    SQL = "select emp_id,NVL(doc_type,'') as doc_type,NVL(doc_no,'') as doc_no,NVL(name_on_doc,'') as name_on_doc,NVL(ifsc_kyc,'')" & _
                        " as ifsc_kyc,NVL(expiry_dt,'') as expiry_dt,NVL(edu_qual,'') as edu_qual,NVL(is_handicap,0) as is_handicap," & _
                        "NVL(handicap_type,'') as handicap_type,NVL(is_intl_wrkr,'') as is_intl_wrkr,NVL(doc_image,0x) as doc_image from emp_Kyc" & _
                        " where emp_id=:intEmpId"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "BANKMST" Then
                    ' Bank rows with city, state and country names resolved through tag-restricted
                    ' left joins, so missing places show as blank names.
                    SQL = "Select NVL(a.id,0) as id, NVL(bank_name,'') as bank_name, NVL(disp_name,'') disp_name, NVL(ifsc_code,'') as ifsc_code," & _
                        "NVL(account_no,'') account_no,NVL(bank_add,'') bank_add,NVL(d.name,'') country_id,NVL(c.name,'') state_id,NVL(b.name," & _
                        "'') city_id,NVL(a.pin_code,'') pin_code,NVL(bank_phone_no,'') bank_phone_no,NVL(bank_email,'') bank_email," & _
                        "NVL(bank_website,'') bank_website,NVL(contact_name,'') contact_name,NVL(contact_add,'') contact_add," & _
                        "NVL(contact_mobile_no,'') contact_mobile_no,NVL(contact_email,'') contact_email,NVL(a.remarks,'') remarks," & _
                        "NVL(a.is_active,'') is_active,NVL(a.cdate,'') cdate,NVL(a.mdate,'') mdate,NVL(a.cuser,'') cuser,NVL(a.muser,'') muser" & _
                        " from Bank_Master a left outer join country_state_city b on a.city_id=b.id and b.tag_type='city' left outer join" & _
                        " country_state_city c on a.state_id=c.id and c.tag_type='state' left outer join country_state_city d on" & _
                        " a.country_id=d.id and d.tag_type='country'"
                ElseIf strMasterTag.ToUpper = "PAYGRPMST" Then
                    ' Every pay group, with NVL defaults for unset name, date and remarks.
                    SQL = "Select distinct NVL(id,0) as id,NVL(grp_name,'') as grp_name,NVL(app_date,'') app_date,is_calday,is_fixed,fixed_days," & _
                        "NVL(remarks,'') remarks,NVL(is_active,'') is_active from paygroup_master"
                ElseIf strMasterTag.ToUpper = "PAYGRPMST_FILL_GRID" Then
                    ' Passes intEmpId as the procedure's only input.
                    SQL = "Sp_payGroupGridFill" : lstValue.AddRange(New Object() {intEmpId}) : blnCursor = True
                ElseIf strMasterTag.ToUpper = "SLABMST" Then
                    ' The left join to slab_master_tra adds date_apply. A slab with several date
                    ' rows appears once per distinct combination, and a slab with none appears
                    ' once with a blank date.
                    SQL = "Select distinct NVL(a.id,0) as id, NVL(a.name,'') as name,NVL(a.max_amt,'') max_amt,NVL(a.calc_mode,'') calc_mode," & _
                        "NVL(a.calc_type,'') calc_type,NVL(a.ded_type,'') ded_type,NVL(a.formula_txt,'') formula_txt,NVL(a.formula_id,'')" & _
                        " formula_id,NVL(a.remarks,'') remarks,NVL(a.is_active,'') is_active,NVL(a.cdate,'') cdate,NVL(a.mdate,'') mdate," & _
                        "NVL(a.cuser,'') cuser,NVL(a.muser,'') muser,NVL(b.date_apply ,'') as date_apply from slab_master a left join" & _
                        " slab_master_tra b on a.id=b.master_id and b.master_tag='SLAB'"
                ElseIf strMasterTag.ToUpper = "SLABMST_SLAB_RANGE" Then
                    ' Here intEmpId is the slab id whose range rows are wanted.
                    SQL = "select * from slab_master_tra where master_id = :intEmpId and master_tag='SLAB'"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "NOMINATION_FILL_GRID" Then
                    ' Two sets of place joins: b, c and d for the nominee address, e, f and g for
                    ' the guardian. Each is restricted by tag_type. The relationship name comes
                    ' from emp_common_master.
                    SQL = "Select sno,NVL(a.emp_id,0) as emp_id, NVL(a.app_date,'') as app_date, NVL(name_n,'') name_n, NVL(a.gender_n,'') as" & _
                        " gender_n,NVL(a.dob,'') dob,NVL(h.name,'') relationship_id,NVL(add_n,'') add_n,NVL(d.name,'') country_id_n,NVL(c.name," & _
                        "'') state_id_n,NVL(b.name,'') city_id_n,NVL(a.pin_code_n,'') pin_code_n,NVL(a.phone_no_n,'') phone_no_n,NVL(a.email_n," & _
                        "'') email_n,NVL(a.status,'') status,NVL(a.name_g,'') name_g,NVL(a.gender_g,'') gender_g,NVL(a.add_g,'') add_g," & _
                        "NVL(g.name,'') country_id_g,NVL(f.name,'') state_id_g,NVL(e.name,'') city_id_g,NVL(a.pin_code_g,'') pin_code_g," & _
                        "NVL(a.phone_no_g,'') phone_no_g,NVL(a.email_g,'') email_g,NVL(a.is_pf,'') is_pf,NVL(a.pf_per,0) pf_per,NVL(a.is_esic," & _
                        "'') is_esic,NVL(a.esic_per,0) esic_per,NVL(a.is_pension,'') is_pension,NVL(a.pension_per,0) pension_per,NVL(a.is_active," & _
                        "'') is_active,NVL(a.cdate,'') cdate,NVL(a.mdate,'') mdate,NVL(a.cuser,'') cuser,NVL(a.muser,'') muser,NVL(a.remarks,'')" & _
                        " remarks,NVL(a.is_nominee,'') is_nominee from emp_nomination a left outer join country_state_city b on a.city_id_n=b.id" & _
                        " and b.tag_type='city' left outer join country_state_city c on a.state_id_n=c.id and c.tag_type='state' left outer join" & _
                        " country_state_city d on a.country_id_n=d.id and d.tag_type='country' left outer join country_state_city e on" & _
                        " a.city_id_g=e.id and e.tag_type='city' left outer join country_state_city f on a.state_id_g=f.id and" & _
                        " f.tag_type='state' left outer join country_state_city g on a.country_id_g=g.id and g.tag_type='country' left outer" & _
                        " join emp_common_master h on a.relationship_id=h.id where a.emp_id=:intEmpId"
                    ' One value: the employee id.
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "SELECT_EMPGRP" Then
                    SQL = "select distinct 1 as chk ,NVL(name,'') as name,id from category_master order by name"
                ElseIf strMasterTag.ToUpper = "SELECT_PAYGRP" Then
                    SQL = "select distinct 1 as chk ,NVL(grp_name,'') as name,id from paygroup_master order by name"
                ElseIf strMasterTag.ToUpper = "SELECT_ALWMST" Then
                    ' tag_type is turned into 'Deduction' or 'Earning'. Rows are ordered by that
                    ' label descending, so Earning comes before Deduction, then by disp_pos.
                    SQL = "select 1 as chk,NVL(name,'') as name,NVL(disp_name,'') as disp_name, case tag_type when 'D' then 'Deduction' when 'E'" & _
                        " then 'Earning' end as tag_type,id from allowance_master order by tag_type desc,disp_pos asc"
                ElseIf strMasterTag.ToUpper = "SELECT_BANK" Then
                    SQL = "select id,bank_name as name from bank_master where is_active=1 order by name"
                ElseIf strMasterTag.ToUpper = "E" Or strMasterTag.ToUpper = "D" Then
                    ' The tag "E" or "D" is bound as typed by the caller and compared to
                    ' allowance_master.tag_type.
                    SQL = "Select NVL(a.id,0) as id,NVL(a.disp_pos,0) as disp_pos,NVL(a.name,'') as name,NVL(a.disp_name,'') as disp_name," & _
                        "NVL(a.calculation_base,'') as calculation_base,NVL(a.calculation_style,'') as calculation_style,NVL(a.percentage_value," & _
                        "0) as percentage_value,NVL(a.on_heads,'') as on_heads,NVL(a.remarks,'') as remarks,NVL(a.every_month,'') as every_month," & _
                        "NVL(a.mode_of_payment,'') as mode_of_payment,NVL(a.show_in_ctc,'') as show_in_ctc,NVL(a.round_off,'') as round_off," & _
                        "NVL(a.tds_applicable,'') as tds_applicable,NVL(a.pf_applicable,'') as pf_applicable,NVL(a.esic_applicable,'') as" & _
                        " esic_applicable,NVL(a.taxable_applicable,'') as taxable_applicable,NVL(a.bonus_applicable,'') as bonus_applicable," & _
                        "NVL(a.gratuity_applicable,'') as gratuity_applicable,NVL(a.formula_id,'') as formula_id,NVL(a.is_active,0) as is_active," & _
                        "NVL(a.Encash_applicable,'') as Encash_applicable,NVL(a.show_in_payscale,'') as show_in_payscale from allowance_master a" & _
                        " where a.tag_type=:strMasterTag order by disp_pos"
                    lstValue.AddRange(New Object() {strMasterTag})
                ElseIf strMasterTag.ToUpper = "FILL_E" Or strMasterTag.ToUpper = "FILL_D" Or strMasterTag.ToUpper = "FILL_OT" Or strMasterTag.ToUpper = "SLABMST_FILL_ALLOWANCE" Or strMasterTag.ToUpper = "FILL_ARREARS" Or strMasterTag.ToUpper = "FILL_PT" Then
                    ' Maps the fill tag to the master_tag code used in mstformula_tra. FILL_E
                    ' gives "E", SLABMST_FILL_ALLOWANCE "SLAB", FILL_OT "OTMST", FILL_ARREARS
                    ' "ARREARS", FILL_PT "PTSLAB", and FILL_D falls to the Else and gives "D".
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
                    ' The status column is 1 where an mstformula_tra row links the allowance to
                    ' this master and code, and 0 otherwise. Both queries list earning allowances.
                    ' For FILL_E and FILL_D, the allowance whose own id equals intEmpId is also
                    ' left out.
                    If strMasterTag.ToUpper = "FILL_E" Or strMasterTag.ToUpper = "FILL_D" Then
                        SQL = "select case when b.master_id is not null then 1 else 0 end as status,b.sno,:intEmpId as master_id,a.id as alw_id," & _
                            ":strMstTagType as master_tag,a.disp_name as alw_name from allowance_master a left outer join mstformula_tra b on" & _
                            " a.id=b.alw_id and b.master_id= :intEmpId and b.master_tag=:strMstTagType WHERE a.tag_type='E' and a.id <> :intEmpId" & _
                            " order by a.disp_pos"
                        ' The five placeholders, in text order, are id, code, id, code, id. For
                        ' FILL_D with id 12 this binds 12, "D", 12, "D", 12.
                        lstValue.AddRange(New Object() {intEmpId, strMstTagType, intEmpId, strMstTagType, intEmpId})
                    Else
                        SQL = "select case when b.master_id is not null then 1 else 0 end as status,b.sno,:intEmpId as master_id,a.id as alw_id," & _
                            ":strMstTagType as master_tag,a.disp_name as alw_name from allowance_master a left outer join mstformula_tra b on" & _
                            " a.id=b.alw_id and b.master_id= :intEmpId and b.master_tag=:strMstTagType WHERE a.tag_type='E' order by a.disp_pos"
                        ' Four placeholders, since this form has no exclusion: id, code, id, code.
                        lstValue.AddRange(New Object() {intEmpId, strMstTagType, intEmpId, strMstTagType})
                    End If
                ElseIf strMasterTag.ToUpper = "FILL_ALLOWANCE_ARREAR" Then
                    ' The code 'ARREARS' is a literal here, so only the id is bound. It is bound
                    ' twice, for the two :intEmpId.
                    SQL = "select case when b.master_id is not null then 1 else 0 end as status,b.sno,:intEmpId as master_id,a.id as alw_id," & _
                        "'ARREARS' as master_tag,a.name as alw_name from allowance_master a left outer join mstformula_tra b on a.id=b.alw_id" & _
                        " and b.master_id= :intEmpId and b.master_tag='ARREARS' WHERE a.tag_type='E' order by a.id"
                    lstValue.AddRange(New Object() {intEmpId, intEmpId})
                ElseIf strMasterTag.ToUpper = "FILL_PT_ALLOWANCE" Then
                    ' As above, with the literal code 'PTSLAB' and the id pushed twice.
                    SQL = "select case when b.master_id is not null then 1 else 0 end as status,b.sno,:intEmpId as master_id,a.id as alw_id," & _
                        "'PTSLAB' as master_tag,a.name as alw_name from allowance_master a left outer join mstformula_tra b on a.id=b.alw_id and" & _
                        " b.master_id= :intEmpId and b.master_tag='PTSLAB' WHERE a.tag_type='E' order by a.id"
                    lstValue.AddRange(New Object() {intEmpId, intEmpId})
                ElseIf strMasterTag.ToUpper = "SLAB" Then
                    SQL = "Select NVL(a.id,0) as id,NVL(a.name,0) as name from slab_master a"
                ElseIf strMasterTag.ToUpper = "OTMST" Then
                    SQL = "Select NVL(a.ot_id,0) as ot_id,NVL(a.ot_name,0) as ot_name,NVL(a.app_date,0) as app_date,NVL(a.calc_mode,0) as" & _
                        " calc_mode,NVL(a.pay_rate,0) as pay_rate,NVL(a.max_ot_alwd,0) as max_ot_alwd,NVL(a.round_off,0) as round_off," & _
                        "NVL(a.is_show,0) as is_show,NVL(a.is_esic,0) as is_esic,NVL(a.formula,0) as formula,NVL(a.round_type,'') as round_type," & _
                        "NVL(a.formula_id,'') as formula_id,NVL(a.is_active,0) as is_active,NVL(a.remarks,'') as remarks, NVL(a.ot_wages,0)" & _
                        " ot_wages,NVL(a.ot_as_shift_hrs,0)ot_as_shift_hrs from ot_config a"
                ElseIf strMasterTag.ToUpper = "EMP_OT" Then
                    ' The OT settings of one employee, chosen by intEmpId.
                    SQL = "Select NVL(a.emp_id,0) as emp_id,NVL(a.ot_id,0) as ot_id,NVL(a.app_date,0) as app_date,NVL(a.calc_mode,0) as calc_mode," & _
                        "NVL(a.pay_rate,0) as pay_rate,NVL(a.max_ot_alwd,0) as max_ot_alwd,NVL(a.round_off,0) as round_off,NVL(a.is_show,0) as" & _
                        " is_show,NVL(a.is_esic,0) as is_esic,NVL(a.is_calday,0) as is_calday,NVL(a.is_fxd,0) as is_fxd,NVL(a.fxd_days,0) as" & _
                        " fxd_days,NVL(a.ot_wages,0)as Ot_wages from emp_ot_config a where emp_id=:intEmpId"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "ESIC" Then
                    SQL = "Select NVL(a.esic_id,0) as esic_id,NVL(a.esic_name,0) as esic_name,NVL(a.app_date,0) as app_date,NVL(a.esic_wageslimit," & _
                        "0) as esic_wageslimit,NVL(a.employee_contr,0) as employee_contr,NVL(a.roundoff_ee,0) as roundoff_ee," & _
                        "NVL(a.employer_contr,0) as employer_contr,NVL(a.roundoff_er,0) as roundoff_er,NVL(a.is_active,0) as is_active," & _
                        "NVL(a.remarks,'') as remarks from esic_config a"
                ElseIf strMasterTag.ToUpper = "PF" Then
                    SQL = "Select NVL(a.pf_id,0) as pf_id,NVL(a.pf_name,0) as pf_name,NVL(a.pf_appldate,0) as pf_appldate,NVL(a.pf_office,0) as" & _
                        " pf_office,NVL(a.pension_wages,0) as pension_wages,NVL(a.pension_amount,0) as pension_amount,NVL(a.ac01,0) as ac01," & _
                        "NVL(a.ac10,0) as ac10,NVL(a.ac2,0) as ac2,NVL(a.emplr_contr,0) as emplr_contr,NVL(a.ac21,0) as ac21,NVL(a.ac22,0) as" & _
                        " ac22,NVL(a.pf_roundoff,0) as pf_roundoff,NVL(a.wages_ac21,0) as wages_ac21,NVL(a.ac2_amt_base,0) as ac2_amt_base," & _
                        "NVL(a.ac22_amt_base,0) as ac22_amt_base,NVL(a.pf_emp_wages,0) as pf_emp_wages,NVL(a.pf_employer_wages,0) as" & _
                        " pf_employer_wages,NVL(a.PF_Form12A_Data,0) as PF_Form12A_Data,NVL(a.MIN_AMT_AC2,0) as MIN_AMT_AC2,NVL(a.MIN_AMT_AC22," & _
                        "0) as MIN_AMT_AC22,NVL(a.epf_calc,0) as epf_calc,NVL(a.is_active,0) as is_active,NVL(a.remarks,'') as remarks from" & _
                        " pf_setting a"
                ElseIf strMasterTag.ToUpper = "EMP_PF" Or strMasterTag.ToUpper = "EMP_ESIC" Then
                    ' The upper-cased tag, "EMP_PF" or "EMP_ESIC", goes to the procedure as a
                    ' Varchar2 after the employee id.
                    SQL = "sp_GetEmpPfEsicInfo" : lstValue.AddRange(New Object() {intEmpId, strMasterTag.ToUpper}) : blnCursor = True
                ElseIf strMasterTag.ToUpper = "BONUS" Then
                    SQL = "Select NVL(a.bon_id,0) as bon_id,NVL(a.bon_name,0) as bon_name,NVL(a.min_workdays,0) as min_workdays,NVL(a.bon_calcmode," & _
                        "0) as bon_calcmode,NVL(a.if_perc,0) as if_perc,NVL(a.wages_bon,0) as wages_bon,NVL(a.max_bon_amnt,0) as max_bon_amnt," & _
                        "NVL(a.bon_arrrear,0) as bon_arrrear,NVL(a.cross_arrear,0) as cross_arrear,NVL(a.app_date,0) as app_date,NVL(a.is_active," & _
                        "0) as is_active,NVL(a.remarks,'') as remarks,NVL(a.pay_month,'') as pay_month,NVL(a.start_month,'') as start_month from" & _
                        " bonus_setting a"
                ElseIf strMasterTag.ToUpper = "EMP_BONUS" Then
                    ' Inner join to employees, so settings rows without an employee are dropped.
                    ' bonus_alwd defaults to 'No'.
                    SQL = "Select NVL(a.emp_id,0) as emp_id,NVL(a.bon_id,0) as bon_id,NVL(a.bon_name,0) as bon_name,NVL(a.min_workdays,0) as" & _
                        " min_workdays,NVL(a.bon_calcmode,0) as bon_calcmode,NVL(a.if_perc,0) as if_perc,NVL(a.wages_bon,0) as wages_bon," & _
                        "NVL(a.max_bon_amnt,0) as max_bon_amnt,NVL(a.bon_arrear,0) as bon_arrear,NVL(a.cross_arrear,0) as cross_arrear," & _
                        "NVL(a.app_date,0) as app_date,NVL(a.is_active,0) as is_active,NVL(b.bonus_alwd,'No') as bonus_alwd from" & _
                        " emp_bonus_setting a inner join employees b on a.emp_id=b.employee_id where emp_id=:intEmpId"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "ARREARS" Then
                    SQL = "Select NVL(a.id,0) as id,NVL(a.name,'') as name,NVL(a.allow_name,'') as allow_name,NVL(a.allow_id,'') as allow_id," & _
                        "NVL(a.app_date,0) as app_date,NVL(a.calc_pf,'') as calc_pf,NVL(a.calc_esi,'') as calc_esi,NVL(a.is_taxable,'') as" & _
                        " is_taxable,NVL(a.calc_bonus,'') as calc_bonus,NVL(a.calc_gratuity,'') as calc_gratuity,NVL(a.round_off,'') as" & _
                        " round_off,NVL(a.is_active,'') as is_active,NVL(a.remarks,'') as remarks from arrear_master a"
                ElseIf strMasterTag.ToUpper = "GRATMST" Then
                    SQL = "Select NVL(a.id,0) as id,NVL(a.name,'') as name,NVL(a.app_date,0) as app_date,NVL(a.days_for_calc,0) as days_for_calc," & _
                        "NVL(a.min_eligible,0) as min_eligible,NVL(a.max_eligible,0) as max_eligible,NVL(a.is_active,0) as is_active,NVL(a.cdate," & _
                        "0) as cdate,NVL(a.mdate,0) as mdate,NVL(a.cuser,0) as cuser,NVL(a.muser,0) as muser,NVL(a.remarks,'') as remarks," & _
                        "NVL(a.max_AmtPayable,0) as max_AmtPayable from gratuity_master a"
                ElseIf strMasterTag.ToUpper = "PTMST" Then
                    SQL = "Select NVL(a.id,0) as id,NVL(a.name,'') as name,NVL(a.pt_reg_no,'') as pt_reg_no,NVL(a.app_date,0) as app_date," & _
                        "NVL(a.state_id,0) as state_id,NVL(a.ded_on,'') as ded_on,NVL(a.calc_mode,'') as calc_mode,NVL(a.ded_type,'') as" & _
                        " ded_type,NVL(a.add_ded_type,'') as add_ded_type,NVL(a.calc_base,'') as calc_base,NVL(a.xmpt_4_handicap,'') as" & _
                        " xmpt_4_handicap,NVL(a.formula_txt,'') as formula_txt,NVL(a.formula_id,'') as formula_id,NVL(a.add_month,'') as" & _
                        " add_month,NVL(a.max_yr_ded,0) as max_yr_ded,NVL(a.is_active,0) as is_active,NVL(a.cdate,0) as cdate,NVL(a.mdate,0) as" & _
                        " mdate,NVL(a.cuser,0) as cuser,NVL(a.muser,0) as muser,NVL(a.remarks,'') as remarks from pt_master a order by id"
                ElseIf strMasterTag.ToUpper = "EMP_PT" Then
                    ' Same columns as PTMST, limited to active rows.
                    SQL = "Select NVL(a.id,0) as id,NVL(a.name,'') as name,NVL(a.pt_reg_no,'') as pt_reg_no,NVL(a.app_date,0) as app_date," & _
                        "NVL(a.state_id,0) as state_id,NVL(a.ded_on,'') as ded_on,NVL(a.calc_mode,'') as calc_mode,NVL(a.ded_type,'') as" & _
                        " ded_type,NVL(a.add_ded_type,'') as add_ded_type,NVL(a.calc_base,'') as calc_base,NVL(a.xmpt_4_handicap,'') as" & _
                        " xmpt_4_handicap,NVL(a.formula_txt,'') as formula_txt,NVL(a.formula_id,'') as formula_id,NVL(a.add_month,'') as" & _
                        " add_month,NVL(a.max_yr_ded,0) as max_yr_ded,NVL(a.is_active,0) as is_active,NVL(a.cdate,0) as cdate,NVL(a.mdate,0) as" & _
                        " mdate,NVL(a.cuser,0) as cuser,NVL(a.muser,0) as muser,NVL(a.remarks,'') as remarks from pt_master a Where" & _
                        " a.is_active=1 order by id"
                ElseIf strMasterTag.ToUpper = "PTCOUNTRY" Then
                    ' With intEmpId 0 it lists countries. Otherwise intEmpId is a country id, and
                    ' the query returns that country's states with pt_applicable. States with no
                    ' pt row count as 0, and the descending sort puts applicable states first.
                    If intEmpId = 0 Then
                        SQL = "select id,name from Country_state_City where tag_type ='COUNTRY'"
                    Else
                        SQL = "select a.id as state_id,a.parent_id as country_id,a.name,NVL(b.pt_applicable,0) as pt_applicable from" & _
                            " country_state_city a left outer join pt_applicable_state b on a.id=b.state_id where a.parent_id=:intEmpId order by" & _
                            " pt_applicable desc,name"
                        lstValue.AddRange(New Object() {intEmpId})
                    End If
                ElseIf strMasterTag.ToUpper = "PTSTATE" Then
                    ' States that have a pt_applicable_state row set to 1.
                    SQL = "select a.id,a.name from country_state_city a inner join pt_applicable_state b on a.id= b.state_id where" & _
                        " b.pt_applicable=1"
                ElseIf strMasterTag.ToUpper = "PTMST_RANGE" Then
                    ' Range rows of one PT master, chosen by intEmpId.
                    SQL = "Select * from pt_master_tra where master_id=:intEmpId"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag = "REIMBURSE" Then
                    SQL = "select NVL(a.id,0) as id,NVL(a.name,'') as name,NVL(a.disp_name,'') as disp_name,NVL(a.app_date,0) as app_date," & _
                        "NVL(a.max_amount,0) as max_amount,NVL(a.is_active,0) as is_active,NVL(a.remarks,'') as remarks from" & _
                        " reimbursement_master a"
                ElseIf strMasterTag = "FILL_REIMBURSE_TRAN" Then
                    ' Year and month are pulled out of paid_date as numbers. The left join on
                    ' approver rows keeps payments that have no approver, showing a blank name.
                    SQL = "select distinct extract(year from NVL(a.paid_date,'01/01/1900')) as yr,extract(month from NVL(a.paid_date," & _
                        "'01/01/1900')) as mnth,NVL(a.paid_date,'01/01/1900') as paid_date,NVL(a.tran_code,'') as tran_code,NVL(b.name,'') as" & _
                        " passed_by from reimbursement_tra a left outer join emp_common_master b on a.passed_by=b.id and" & _
                        " b.tag_type='LEAVE_APPROVAL' where emp_id=:intEmpId"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "ADVANCEPAYMENT" Or strMasterTag.ToUpper = "ADVANCESCHEDULE" Or strMasterTag.ToUpper = "LOANPAYMENT" Or strMasterTag.ToUpper = "LOANSCHEDULE" Then
                    ' Maps the four loan/advance tags to the codes AP, AS, LP and LS. Only these
                    ' four tags reach this branch, so one of the four is always set.
                    strMstTagType = String.Empty
                    If strMasterTag.ToUpper = "ADVANCEPAYMENT" Then
                        strMstTagType = "AP"
                    ElseIf strMasterTag.ToUpper = "ADVANCESCHEDULE" Then
                        strMstTagType = "AS"
                    ElseIf strMasterTag.ToUpper = "LOANPAYMENT" Then
                        strMstTagType = "LP"
                    ElseIf strMasterTag.ToUpper = "LOANSCHEDULE" Then
                        strMstTagType = "LS"
                    End If
                        ' The procedure receives the user id and then the code.
                        SQL = "sp_LoanAdvance" : lstValue.AddRange(New Object() {intCurrent_User, strMstTagType}) : blnCursor = True
                ElseIf strMasterTag.ToUpper = "FILL_LOAN" Then
                    SQL = "select id,name from emp_common_master where tag_type ='LOANTYPE'"
                ElseIf strMasterTag.ToUpper = "ADVANCEPAYMENT_GRID" Or strMasterTag.ToUpper = "LOANPAYMENT_GRID" Then
                    ' The loan grid resolves both the loan type and the approver. The advance grid
                    ' resolves only the approver. Both inner joins drop payments whose names do
                    ' not resolve.
                    If strMasterTag.ToUpper = "LOANPAYMENT_GRID" Then
                        SQL = "select sno,tran_id,emp_id,NVL(a.tran_date,'') as tran_date,NVL(a.amount,0) as amount,NVL(a.installment,0) as" & _
                            " installment,NVL(a.tot_installment,0) as tot_installment,NVL(a.receipt_amt,0) as receipt_amt,NVL(a.pending_amt,0) as" & _
                            " pending_amt,NVL(a.ded_start,'') as ded_start,NVL(a.tag_type,'') as tag_type,NVL(b.name,'') as loan_type_id," & _
                            "NVL(a.interest_rate,0) as interest_rate,NVL(a.interest_amt,0) as interest_amt,NVL(a.amt_receivable,0) as amt_receivable," & _
                            "NVL(c.name,'') as approval_id,NVL(a.cdate,'') as cdate,NVL(a.mdate,'') as mdate,NVL(a.cuser,'') as cuser,NVL(a.muser," & _
                            "'') as muser,NVL(a.remarks,'') as remarks from loan_advance_payment a inner join emp_common_master b on" & _
                            " a.loan_type_id=b.id and b.tag_type='LOANTYPE' and a.tag_type='LOANPAYMENT' inner join emp_common_master c on" & _
                            " a.approval_id =c.id and c.tag_type='LEAVE_APPROVAL' and a.tag_type='LOANPAYMENT'"
                        ' Appended after the join conditions; the value for its only placeholder
                        ' is pushed next.
                        SQL &= "where a.emp_id=:intEmpId"
                        lstValue.AddRange(New Object() {intEmpId})
                    ElseIf strMasterTag.ToUpper = "ADVANCEPAYMENT_GRID" Then
                        SQL = "select sno,tran_id,emp_id,NVL(a.tran_date,'') as tran_date,NVL(a.amount,0) as amount,NVL(a.installment,0) as" & _
                            " installment,NVL(a.tot_installment,0) as tot_installment,NVL(a.receipt_amt,0) as receipt_amt,NVL(a.pending_amt,0) as" & _
                            " pending_amt,NVL(a.ded_start,'') as ded_start,NVL(a.interest_amt,0) as interest_amt,NVL(a.amt_receivable,0) as" & _
                            " amt_receivable,NVL(a.tag_type,'') as tag_type,NVL(b.name,'') as approval_id,NVL(a.cdate,'') as cdate,NVL(a.mdate,'')" & _
                            " as mdate,NVL(a.cuser,'') as cuser,NVL(a.muser,'') as muser,NVL(a.remarks,'') as remarks from loan_advance_payment a" & _
                            " inner join emp_common_master b on a.approval_id =b.id and b.tag_type='LEAVE_APPROVAL' and a.tag_type='ADVANCEPAYMENT'" & _
                            " where a.emp_id=:intEmpId"
                        lstValue.AddRange(New Object() {intEmpId})
                    End If
                ElseIf strMasterTag.ToUpper = "ADVANCESCHEDULE_GRID" Or strMasterTag.ToUpper = "LOANSCHEDULE_GRID" Then
                    If strMasterTag.ToUpper = "ADVANCESCHEDULE_GRID" Then
                        ' The advance schedule takes its amount from the payment's amount column.
                        ' The loan schedule below takes amt_receivable and adds the loan type and
                        ' interest rate.
                        SQL = "select a.sno,NVL(a.emp_id,0) as emp_id,NVL(a.ded_month,'') as ded_month,NVL(a.against_tran,0) as against_tran," & _
                            "NVL(b.amount,0) as amount,NVL(a.receivable_amt,0) as receivable_amt,NVL(a.received_amt,0) as received_amt," & _
                            "NVL(a.tag_type,'') tag_type,NVL(a.cdate,'') cdate,NVL(a.mdate,'') mdate,NVL(a.cuser ,'') cuser,NVL(a.muser,'') muser," & _
                            "NVL(a.remarks,'') as remarks, a.is_hold, a.calc_mode from loan_advance_schedule a inner join loan_advance_payment b on" & _
                            " a.against_tran=b.tran_id and b.tag_type='ADVANCEPAYMENT' where a.emp_id=:intEmpId"
                        lstValue.AddRange(New Object() {intEmpId})
                    ElseIf strMasterTag.ToUpper = "LOANSCHEDULE_GRID" Then
                        SQL = "select a.sno,NVL(a.emp_id,0) as emp_id,NVL(a.ded_month,'') as ded_month,NVL(a.against_tran,0) as against_tran," & _
                            "NVL(b.amt_receivable,0) as amount,NVL(a.receivable_amt,0) as receivable_amt,NVL(a.received_amt,0) as received_amt," & _
                            "NVL(a.tag_type,'') tag_type,NVL(c.name,'') as loan_type,NVL(b.interest_rate,0) as interest_rate,NVL(a.cdate,'') cdate," & _
                            "NVL(a.mdate,'') mdate,NVL(a.cuser ,'') cuser,NVL(a.muser,'') muser,NVL(a.remarks,'') as remarks , a.is_hold,a.calc_mode" & _
                            " from loan_advance_schedule a inner join loan_advance_payment b on a.against_tran=b.tran_id and" & _
                            " b.tag_type='LOANPAYMENT' inner join emp_common_master c on b.loan_type_id =c.id and c.tag_type='LOANTYPE' where" & _
                            " a.emp_id=:intEmpId"
                        lstValue.AddRange(New Object() {intEmpId})
                    End If
                ElseIf strMasterTag.ToUpper = "ADV" Then
                    ' ADV and LDV list one employee's advance or loan payments, newest transaction
                    ' id first.
                    SQL = "select tran_date ,amount,tot_installment,tran_id from loan_advance_payment where emp_id=:intEmpId and" & _
                        " tag_type='ADVANCEPAYMENT' order by tran_id desc"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "LDV" Then
                    SQL = "select tran_date ,amount,tot_installment,tran_id from loan_advance_payment where emp_id=:intEmpId and" & _
                        " tag_type='LOANPAYMENT' order by tran_id desc"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "SELECT_PT" Then
                    ' NVL(is_active,1) counts a null is_active as active. The display name is
                    ' built as 'name(state)'.
                    SQL = "select a.id ,a.name || '(' || b.name || ')' as pt_name,b.name as state_nm from pt_master a inner join" & _
                        " country_state_city b on a.state_id=b.id and b.tag_type='STATE' and NVL(a.is_active,1)=1"
                ElseIf strMasterTag.ToUpper = "PAYGROUP_COMBO" Then
                    SQL = "select distinct NVL(id,0) id,NVL(grp_name,'') grp_name from paygroup_master"
                ElseIf strMasterTag.ToUpper = "PAYGROUP_MONTH" Then
                    SQL = "select distinct month_date from emp_allowance_tra"
                ElseIf strMasterTag.ToUpper = "CHECK_SAL" Then
                    SQL = "select distinct month_date from emp_allowance_tra where employee_id= :intEmpId"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "FIN_YEAR" Then
                    SQL = "select NVL(id,0) as id,NVL(year_name,'') as year_name,NVL(start_date,'') as start_date,NVL(end_date,'') as end_date," & _
                        "NVL(tag_type,'') as tag_type,NVL(remarks,'') as remarks ,NVL(is_active ,'')as is_active,NVL(assessment_year,'')as" & _
                        " assessment_year from finance_year where is_active='1' order by year_name desc"
                ElseIf strMasterTag.ToUpper = "TDS_SLAB" Then
                    SQL = "Select NVL(a.id ,0) as id,NVL(disp_pos,0)as disp_pos,NVL(date_apply ,'')as date_apply, NVL(fin_year,0)as fin_Year," & _
                        "NVL(b.year_name,'') as year_name,NVL(tax_category,'') as tax_Category, case tax_category when 'F' then 'Female' when" & _
                        " 'S' then 'Senior Citizen' when 'V' then 'Very Senior Citizen' when 'G' then 'General' else ' ' end as Category," & _
                        "NVL(min_amt,'0')as min_amt,NVL(max_amt,'0')as max_amt,NVL(tax_rate ,'0')as tax_rate,NVL(base_tax_amt,'0')as" & _
                        " base_tax_amt ,NVL(sur_exampt_rate ,'0')as sur_exampt_rate ,NVL(sur_rate,'0') as sur_rate, NVL(edu_cess_rate ,'0')as" & _
                        " edu_cess_rate ,NVL(add_Cess_Rate ,'0')as add_cess_rate,NVL(std,'0')as std,NVL(for_next_base ,'0')as for_next_base," & _
                        "NVL(a.is_active ,'')as is_active , b.start_date, b.end_date, assessment_year from slab_master_tds a inner join" & _
                        " finance_year b on a.fin_year=b.id order by year_name,tax_category ,disp_pos desc"
                ElseIf strMasterTag.ToUpper = "TDS_SLAB_GRID" Then
                    SQL = "Select NVL(a.id ,0) as id,NVL(disp_pos,0)as disp_pos,NVL(date_apply ,'')as date_apply, NVL(fin_year,0)as fin_Year," & _
                        "NVL(b.year_name,'') as year_name,NVL(tax_category,'') as tax_Category, case tax_category when 'F' then 'Female' when" & _
                        " 'S' then 'Senior Citizen' when 'V' then 'Very Senior Citizen' when 'G' then 'General' else ' ' end as Category," & _
                        "NVL(min_amt,'0')as min_amt,NVL(max_amt,'0')as max_amt,NVL(tax_rate ,'0')as tax_rate,NVL(base_tax_amt,'0')as" & _
                        " base_tax_amt ,NVL(sur_exampt_rate ,'0')as sur_exampt_rate ,NVL(sur_rate,'0') as sur_rate, NVL(edu_cess_rate ,'0')as" & _
                        " edu_cess_rate ,NVL(add_Cess_Rate ,'0')as add_cess_rate,NVL(std,'0')as std,NVL(for_next_base ,'0')as for_next_base," & _
                        "NVL(a.is_active ,'')as is_active from slab_master_tds a inner join finance_year b on a.fin_year=b.id order by" & _
                        " b.year_name desc ,a.tax_category ,a.disp_pos"
                ElseIf strMasterTag.ToUpper = "SAVING_INVESTMENT" Then
                    SQL = "select NVL(a.id,0)as id ,NVL(a.p_id ,0)as Parent_id,NVL(a.level,'')as level,alw_nature , case a.alw_nature when 'D'" & _
                        " then 'Deduction' when 'e' then 'Exemption' when 'O' then 'Other Income' end as Alwnature , NVL(a.SecName ,'')as" & _
                        " SecName, NVL(a.MinLimit ,0)as MinLimit,NVL(a.MinLimit ,0)as MinLimit,NVL(a.MaxLimit ,0)as MaxLimit, case a.MinCacMode" & _
                        " when 'A'then 'Amount' when 'P' then 'Percent' end as MinCacmode, case a.MaxCacMode when 'A'then 'Amount' when 'P' then" & _
                        " 'Percent' end as MaxcacMode, case a.LeastMost when 'L'then 'Least' when 'M' then 'Most' end as Leastmost," & _
                        "NVL(a.disp_pos,'0')as disp_pos , case parent_type when 'Y'then'Yes' when '' then 'No'end as parent_type," & _
                        "NVL(a.section_no,0)as section_no ,NVL(b.id ,0)as id ,NVL(b.year_name ,'')as year_name from TdsSectionMst a inner join" & _
                        " finance_year b on a.fin_year =b.id where fin_year=:intEmpId"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "SAVING_INVESTMENT_DELETE" Then
                    SQL = "select count(*) as count from TdsSectionMst where p_id=:intEmpId"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "PERQUSITIS_MST" Then
                    SQL = "Select NVL(id,0)as id,NVL(fin_year,0)as fin_year,NVL(Grp_name,'')as Grp_name,NVL(PerkName,'')as PerkName,NVL(Calctype," & _
                        "0)as Calctype,NVL(Rate,0)as Rate,NVL(Formula,'')as Formula from Perquisites_Mst"
                ElseIf strMasterTag.ToUpper = "PERQUSITIS_MST_GRID" Then
                    SQL = "Select NVL(a.id,0)as id, NVL(year_name ,'')as year_name,NVL(a.fin_year,0)as fin_year,NVL(a.Grp_name,'')as Grp_name," & _
                        "NVL(a.calctype,'')as calctype,NVL(a.PerkName,'')as PerkName,NVL(a.Rate,0)as Rate,NVL(a.Formula,'')as Formula ," & _
                        "NVL(disp_pos,0)as disp_pos from Perquisites_Mst a inner join finance_year b on a.fin_year=b.id"
                ElseIf strMasterTag.ToUpper = "PERQUSITIS_MASTER" Then
                    SQL = "Select * from Perquisites_mst where fin_year=:intEmpId"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "SELECT_STATUS" Then
                    SQL = "sp_EmployeeStatus" : blnCursor = True
                ElseIf strMasterTag.ToUpper = "FILL_CHART" Then
                    SQL = "SP_FillAttChart" : lstValue.AddRange(New Object() {intEmpId}) : blnCursor = True
                ElseIf strMasterTag.ToUpper = "OT_COMBO" Then
                    SQL = "select NVL(ot_id,0) id,NVL(ot_name,'') grp_name from ot_config"
                ElseIf strMasterTag.ToUpper = "PAYGRPMST_ALW" Then
                    ' The alw_id filter is appended only when intEmpId is not 0, and the next line
                    ' adds its value under the same condition. This keeps the placeholder count
                    ' and the value count equal: 0 binds nothing, and 7 binds :p0=7.
                    SQL = "Select distinct 1 chk,NVL(id,0) as id,NVL(grp_name,'') as grp_name,to_char(app_date,'Mon') || '/' || to_char(app_date,'yyyy') app_month from paygroup_master where is_active=1" & If(intEmpId = 0, "", " and alw_id=:intEmpId")
                    If intEmpId <> 0 Then lstValue.Add(intEmpId)
                ElseIf strMasterTag.ToUpper = "CALC_MONTH" Then
                    SQL = "select id,att_month,NVL(IsCalcMonth,0) as IsCalcMonth,cdate,cuser,mdate,muser,NVL(IsCalcSalary,0) as IsCalcSalary from" & _
                        " Calc_Month order by att_month"
                ElseIf strMasterTag.ToUpper = "ISCALCMONTH" Then
                    ' Other calc_month rows flagged IsCalcMonth, leaving out the row whose id is
                    ' intEmpId.
                    SQL = "select * from calc_month where id <> :intEmpId and isCalcMonth=1"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "ALW_DETAIL" Then
                    ' Current earning allowances of one employee, with a listed set of allowance
                    ' ids left out. Only employees whose left_date equals the fixed literal are
                    ' included.
                    SQL = "select tra.month_date,emp.employee_id,tra.alw_id,tra.alw_name,tra.alw_nature,am.calculation_style,tra.alw_amount,0" & _
                        " incr_amount from employees emp inner join emp_allowance_tra tra on emp.employee_id=tra.employee_id inner join" & _
                        " allowance_master am on tra.alw_id=am.id where left_date=to_date('1900-01-01','yyyy-mm-dd') and tra.alw_id not in (1001," & _
                        "1002,1004,1005,1006,1007,1008) and tra.alw_nature='E' and tra.employee_id=:intEmpId order by emp.employee_id,tra.alw_id" & _
                        " asc"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "SELECT_ARREAR" Then
                    SQL = "select id,name from arrear_master where is_active=1 order by name"
                ElseIf strMasterTag.ToUpper = "ALWMST" Then
                    ' Active earning allowances that are not formula based, with a listed set of
                    ' ids left out, in display order.
                    SQL = "select id,name,calculation_base,calculation_style from allowance_master where is_active=1 and id not in (1001,1002,1003," & _
                        "1004,1005,1006,1007,1008,1009,1010,1011,1012) and tag_type='E' and calculation_base<>'Formula Based' order by disp_pos"
                ElseIf strMasterTag.ToUpper = "SLABMST_USED" Then
                    ' Counts employee allowances that are formula based and use, through their
                    ' formula_id, the slab whose id is intEmpId. A result above 0 means the slab
                    ' is in use.
                    SQL = "select count(*) cnt from emp_allowance_master a inner join allowance_master b on a.alw_id=b.id and a.calc_type='Formula" & _
                        " Based' and b.calculation_base='Formula Based' inner join slab_master c on b.formula_id=c.id and c.id=:intEmpId"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "COMP_OFF" Then
                    SQL = "Usp_getCompoff_Rules" : blnCursor = True
                ElseIf strMasterTag.ToUpper = "GET_VALUE" Then
                    ' MAX returns a single row, with a null date when the leave group has no
                    ' rules.
                    SQL = "select MAX(applicable_date)applicable_date from compoff_rules_tra where leavegroup_id =:intEmpId order by" & _
                        " applicable_date desc"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "LEAVETYPETAG" Then
                    SQL = "select leave_type,disp_name,pay_status,id from leavetypetag"
                ElseIf strMasterTag.ToUpper = "FILL_LEAVE_COMBO" Then
                    ' Only the row with id 23 gets a sort key; all others get NULL. Oracle places
                    ' NULLs last in an ascending sort by default, so that row comes first and the
                    ' others follow in no set order.
                    SQL = "select 0 id,NVL(a.id,0) leave_id,NVL(a.disp_name,'') leave_type,NVL(b.leave_type,'') disp_name from emp_common_master a" & _
                        " left join LeaveTypeTag b on a.leave_tag_id=b.id where a.tag_type='LEAVETYPE' ORDER BY CASE a.id WHEN '23' Then 99999" & _
                        " END"
                ElseIf strMasterTag.ToUpper = "BACKUP_EMP" Then
                    ' Employees whose left_date equals the literal, except the employee whose id
                    ' is intEmpId.
                    SQL = "select employee_id as Eid,NVL(employee_code,'') as Ecode,NVL(employee_fname || ' ' || NVL(employee_lname,''),'') Ename" & _
                        " from employees where left_date = '1900-01-01' and employee_id<>:intEmpId"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "GETLEAVE" Then
                    ' When the group's Gender is 'Both', the employee's own gender is reported;
                    ' otherwise the group's value is. Only the leave_id 1010 row of the employee's
                    ' group is read.
                    SQL = "select a.is_encash,case when a.Gender='Both' then b.gender else a.Gender end as Gender,a.MaxContinue,a.MaxAlwdMonthly," & _
                        "b.gender as empgender,a.BackupEmp_Req, a.IsTlAllocate from leavegroup_master a inner join employees b on" & _
                        " a.id=b.leave_group and b.employee_id=:intEmpId and a.leave_id=1010"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "LEAVE_COMPOF_DATE" Then
                    SQL = "Usp_Getcompoffdate" : lstValue.AddRange(New Object() {intEmpId}) : blnCursor = True
                ElseIf strMasterTag.ToUpper = "BACKUPEMPSTATUS" Then
                    SQL = "select b.BackupEmp_Req from employees a inner join leavegroup_master b on a.leave_group =b.id and a.employee_id=" & _
                        " :intEmpId and b.leave_id=1010"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "CURRENTEMPTRANSFER" Then
                    ' Passes the employee id and then the user id, in the procedure's positional
                    ' order.
                    SQL = "SP_GetEmployee" : lstValue.AddRange(New Object() {intEmpId, intCurrent_User}) : blnCursor = True
                ElseIf strMasterTag.ToUpper = "SELECT_LEAVEGRP" Then
                    SQL = "select distinct NVL(id,0)id, NVL(group_name,'') group_name from leavegroup_master"
                ElseIf strMasterTag.ToUpper = "SELECT_HOLIDAYGRP" Then
                    SQL = "select distinct NVL(id,0)id, NVL(group_name,'') group_name from holidaygroup_master"
                ElseIf strMasterTag.ToUpper = "GETDATE" Then
                    ' trunc(sysdate) is midnight of the database server's current day.
                    SQL = "select trunc(sysdate) as column1 from dual"
                ElseIf strMasterTag.ToUpper = "LEAVEGRP" Then
                    ' The Name column joins the group name with its latest start_month as
                    ' yyyy-mm-dd text. The group whose id is intEmpId is left out.
                    SQL = "select a.id,a.group_name,Max(a.start_month) start_month,NVL(a.group_name,'') || ' ' || to_char(max(a.start_month)," & _
                        "'yyyy-mm-dd') as Name from leavegroup_master a where a.id <> :intEmpId group by a.id ,a.group_name order by id"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "LEAVE_COMPOF_DATE" Then
                    SQL = "Usp_Getcompoffdate" : lstValue.AddRange(New Object() {intEmpId}) : blnCursor = True
                ElseIf strMasterTag.ToUpper = "CONSUMEDCOMPOFF" Then
                    SQL = "Usp_GetConsumedReport" : lstValue.AddRange(New Object() {intEmpId}) : blnCursor = True
                ElseIf strMasterTag.ToUpper = "SELECT_SHIFTMASTER" Then
                    SQL = "select a.grp_id,a.master_id,b.name from grp_master_assign a inner join shift_master b on a.master_id = b.id and" & _
                        " a.grp_id= :intEmpId"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "ISCALCSALARY" Then
                    SQL = "select * from calc_month where id <> :intEmpId and isCalcSalary=1"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "FIND_EMP_CODE" Then
                    SQL = "select NVL(employee_code,'') as Ecode from employees where employee_id =:intEmpId"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "TOTALALW" Then
                    SQL = "MySp_TotalAlwnce" : lstValue.AddRange(New Object() {intEmpId}) : blnCursor = True
                ElseIf strMasterTag.ToUpper = "SELECT_GRATUITY" Then
                    ' Active gratuity masters whose app_date is on or before a calc month flagged
                    ' IsCalcSalary=1.
                    SQL = "select a.id,a.name,a.min_eligible from gratuity_master a inner join Calc_Month b on a.app_date<=b.att_month where" & _
                        " a.is_active=1 and b.IsCalcSalary=1"
                ElseIf strMasterTag.ToUpper = "EMP_DEVICEINFO" Then
                    ' Devices at the employee's branch, sorted by the same zero-padding key used
                    ' for employee codes, so numeric device codes sort numerically.
                    SQL = "select Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,a.dev_location as dev_location_id,b.id as" & _
                        " Empbranchid,(Case When regexp_like(Dev_Code,'^[0-9]+$') then lpad(Dev_Code,49,'0') else substr(Dev_Code,1,49) end) as" & _
                        " row_num from Device_info a inner join branch_master b on a.Dev_Location=b.id inner join employees c on" & _
                        " c.branch_id=a.Dev_Location where c.employee_id=:intEmpId Order by row_num"
                    lstValue.AddRange(New Object() {intEmpId})
                ElseIf strMasterTag.ToUpper = "EMP_MINDEVICEINFO" Then
                    SQL = "select Dev_Id,Dev_Code,Dev_Location from Device_info"
                ElseIf strMasterTag = "GET_AttSUMMARY" Then
                    ' Compared without ToUpper, so only the exact mixed-case text "GET_AttSUMMARY"
                    ' matches.
                    SQL = "sp_AttendanceStatusWin" : lstValue.AddRange(New Object() {intEmpId}) : blnCursor = True
                ElseIf strMasterTag.ToUpper = "HOLIDAYID" Then
                    ' Holidays whose month and year match a calc month flagged IsCalcMonth=1.
                    SQL = "select a.name,a.holiday_date as holiday_date,a.id from holiday_master a inner join Calc_Month b on extract(month from" & _
                        " a.holiday_date)=extract(month from b.att_month) and extract(year from a.holiday_date)= extract(year from b.att_month)" & _
                        " and b.IsCalcMonth=1"
                ElseIf strMasterTag.ToUpper = "GETATTLOG".ToUpper Then
                    ' Nothing for an Integer is 0, so this test is True when intEmpId is 0.
                    If intEmpId = Nothing Then
                        ' 86399/86400 of a day is 23:59:59, so the bound is just before midnight
                        ' tonight. It returns the ten newest punches up to that moment, newest
                        ' first, with ties ordered by the padded employee code.
                        SQL = "select to_char(a.att_punchrecdate,'yyyy-mm-dd hh24:mi:ss') as PunchTime,a.Dev_Id as DevCode,b.Employee_Code as EmpCode," & _
                            "b.employee_fname || ' ' || NVL(b.employee_lname,'') as EmpName from tran_deviceattrec a inner join employees b on" & _
                            " a.emp_id=b.employee_id where att_punchrecdate<(trunc(sysdate)+86399/86400) order by att_punchrecdate desc,(Case When" & _
                            " regexp_like(b.employee_code,'^[0-9]+$') then lpad(b.employee_code,49,'0') else substr(b.employee_code,1,49) end) fetch" & _
                            " first 10 rows only"
                    Else
                        ' With a nonzero intEmpId, it returns every punch whose date is today,
                        ' with no row limit. The value itself is not bound.
                        SQL = "select to_char(a.att_punchrecdate,'yyyy-mm-dd hh24:mi:ss') as PunchTime,a.Dev_Id as DevCode,b.Employee_Code as EmpCode," & _
                            "b.employee_fname || ' ' || NVL(b.employee_lname,'') as EmpName from tran_deviceattrec a inner join employees b on" & _
                            " a.emp_id=b.employee_id where trunc(att_punchrecdate)=trunc(sysdate) order by att_punchrecdate desc,(Case When" & _
                            " regexp_like(b.employee_code,'^[0-9]+$') then lpad(b.employee_code,49,'0') else substr(b.employee_code,1,49) end)"
                    End If
                ElseIf strMasterTag.ToUpper = "PAYROLL_YEAR" Then
                    ' The distinct years that have calc months, newest first.
                    SQL = "select distinct extract(year from att_month) as PayrollYear from Calc_Month order by PayrollYear desc"
                End If

            ' Runs after whichever branch matched. If no tag matched, SQL keeps whatever it held
            ' before, lstValue is empty and blnCursor is False, so the command gets no parameters.
            InitializeCommand("ORACLE")
            ' Parameters are named :p0, :p1, … and not after the placeholders in the text. ODP.NET
            ' binds by position here, so what matters is the order in which lstValue was filled.
            For i As Integer = 0 To lstValue.Count - 1
                ' The type is chosen per value. String values become Varchar2 and everything else
                ' becomes Int32, which covers intEmpId and intCurrent_User since both are Integer.
                If TypeOf lstValue(i) Is String Then
                    ' Strings are declared with size 100.
                    AddParameter(":p" & i.ToString, OracleDbType.Varchar2, 100, lstValue(i), ParameterDirection.Input)
                Else
                    ' Numeric values are declared as Int32 with size 32.
                    AddParameter(":p" & i.ToString, OracleDbType.Int32, 32, lstValue(i), ParameterDirection.Input)
                End If
            Next
            ' The cursor is added after all inputs, so it takes the last position. For EMPMST the
            ' order is :p0=intEmpId, :p1=intCurrent_User, then strCur.
            If blnCursor Then AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)
        Catch ex As Exception
            ' Callers receive a plain Exception that carries the original message. Its
            ' InnerException is the caught exception's own inner exception, not the caught
            ' exception itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class
