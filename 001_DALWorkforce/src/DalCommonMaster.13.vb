' Builds the Access SQL text for one master or lookup list and stores it in the shared SQL member,
' choosing the statement from the value in strMasterTag. A single If/ElseIf chain on the
' upper-cased tag picks one branch; the first branch that matches is the one used. intCurrent_User
' decides whether user_app_permission joins are added, and user 1 gets the unfiltered queries. The
' optional intEmpId means something different in each branch. Only EMPMST with a nonzero intEmpId
' and EMPMST_SELECTED create a command and bind a parameter here; the other branches only assign
' SQL. The SELECT_ lookup tags also rewrite strMasterTag itself, so the field changes as a side
' effect of the call.
Imports System.Data.OleDb
Partial Public Class DalCommonMaster
    Inherits DALBase

    ''' <summary>
    ''' intEmpId defaults to 0, and its meaning depends on the branch. It is an employee id for
    ''' EMPMST_SELECTED, CHECK_DATES and TOTALALW, a branch id for EMPMST, a year for
    ''' HOLIDAY_GROUP_ID, and a roster id for EMPINROSTER and NOTEMPINROSTER. It is a category id
    ''' for CATEGORY_PROCESS, a leave group id for LEAVEGROUP_PROCESS, a master id for APIGRID,
    ''' PAYGRPMST_FILL_GRID and the SLABMST tags, and a Calc_Month id for ISCALCMONTH and
    ''' ISCALCSALARY. For GETATTLOG it acts as a zero/non-zero switch. A tag that matches no branch
    ''' leaves SQL as it was.
    ''' </summary>
    Private Sub ACCESS_Get_Master_info_Qry(Optional ByVal intEmpId As Integer = 0)
        ' Passed to InitializeCommand to choose the provider; only the two branches that bind
        ' @intEmpId use it.
        Dim strDataBase As String = "ACCESS"
        ' Every failure inside the chain reaches the Catch at the end. This includes strMasterTag
        ' being Nothing, because calling ToUpper on Nothing throws.
        Try
            ' Every comparison upper-cases the tag, so 'empmst' and 'EMPMST' select the same
            ' branch.
            If strMasterTag.ToUpper = "EMPMST" Then

                ' Zero, the default, lists every employee; any other value narrows the list
                ' through the @intEmpId parameter.
                If intEmpId = 0 Then
                    ' Only user 1 gets the unrestricted list; every other value, including 0, goes
                    ' to the permission-filtered query.
                    If intCurrent_User = 1 Then
                        ' The inner joins keep only employees whose branch, department,
                        ' designation and category rows all exist; department and designation both
                        ' come from emp_common_master and are told apart by tag_type. Row_num pads
                        ' numeric codes to 49 characters with zeros: code 45 becomes 47 zeros plus
                        ' '45', and code 123 becomes 46 zeros plus '123', so 45 sorts before 123
                        ' as text. Non-numeric codes stay trimmed. Access SQL needs each
                        ' additional join wrapped in parentheses, which is why the FROM clause is
                        ' nested.
                        SQL = "select  distinct  trim(a.employee_code) as  [Employee Code]," & _
                        "clng(a.card_no) as  [Card No], (trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], " & _
                        "iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], " & _
                        "trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(f.name)  as [Category], Format(a.birth_date,'Short Date')  as [Birth Date], " & _
                        "Format(a.join_date,'Short Date') as  [Joining Date], trim(a.gender) as [EMP Gender], " & _
                        "iif(isnull(a.employment_type),' ',trim(a.employment_type))  as [Employment Type],Format(a.left_date,'dd/MM/yyyy') as  [Left Date]," & _
                        "clng(iif(isnull(a.is_active),0,a.is_active)) as is_active,a.comp_id,a.employee_id ,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_num " & _
                        " From (((employees  a  inner join branch_master   b on   a.branch_id = b.id ) " & _
                        "inner join emp_common_master   c on  (a.department_id = c.id and c.tag_type = 'department' ))  " & _
                        "inner join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') ) " & _
                        "inner join  category_master_tra   f  on  a.category_id=f.id  Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"
                    Else
                        ' Returns the same columns as the unrestricted query, plus five inner
                        ' joins on user_app_permission: company, branch, department, designation
                        ' and category. An employee is listed only when the user holds a
                        ' permission row for all five. The user id is concatenated into the text
                        ' as a number.
                        SQL = "select  distinct  trim(a.employee_code) as  [Employee Code]," & _
                       "clng(a.card_no) as  [Card No], (trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], " & _
                       "iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], " & _
                       "trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(f.name)  as [Category], Format(a.birth_date,'Short Date')  as [Birth Date], " & _
                       "Format(a.join_date,'Short Date') as  [Joining Date], trim(a.gender) as [EMP Gender], " & _
                       "iif(isnull(a.employment_type),' ',trim(a.employment_type))  as [Employment Type],Format(a.left_date,'dd/MM/yyyy') as  [Left Date]," & _
                       "clng(iif(isnull(a.is_active),0,a.is_active)) as is_active,a.comp_id,a.employee_id ,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_num " & _
                       " From ((((((((employees  a  inner join branch_master   b on   a.branch_id = b.id ) " & _
                       "inner join emp_common_master   c on  (a.department_id = c.id and c.tag_type = 'department' ))  " & _
                       "inner join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') ) inner join  category_master_tra   f  on  a.category_id=f.id) inner join user_app_permission g on (g.master_id = a.comp_id and g.userid = " & intCurrent_User.ToString & " and g.master_tag='company'))inner join user_app_permission h on (h.master_id = a.branch_id and h.userid = " & intCurrent_User.ToString & " and h.master_tag='branch')) inner join user_app_permission i on (i.master_id = a.department_id and i.userid = " & intCurrent_User.ToString & " and i.master_tag='department' )) inner join user_app_permission j on (j.master_id = a.designation_id and j.userid = " & intCurrent_User.ToString & " and j.master_tag='designation' )) inner join user_app_permission k on (k.master_id = a.category_id and k.userid = " & intCurrent_User.ToString & " and k.master_tag='CATEGORY') Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"
                    End If
                Else
                    ' With intEmpId set, both queries below compare @intEmpId with a.branch_id, so
                    ' here the argument carries a branch id and the result is that branch's
                    ' employees.
                    If intCurrent_User = 1 Then
                        ' Differs from the unrestricted list only by the branch condition inside
                        ' the first join and by gender being returned untrimmed.
                        SQL = "select distinct  trim(a.employee_code) as  [Employee Code]," & _
                         "clng(a.card_no) as  [Card No], (trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], " & _
                         "iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], " & _
                         "trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(f.name)  as [Category], Format(a.birth_date,'Short Date')  as [Birth Date], " & _
                         "Format(a.join_date,'Short Date') as  [Joining Date], a.gender as [EMP Gender], " & _
                         "iif(isnull(a.employment_type),' ',trim(a.employment_type))  as [Employment Type],Format(a.left_date,'dd/MM/yyyy') as  [Left Date]," & _
                         "clng(iif(isnull(a.is_active),0,a.is_active)) as is_active,a.comp_id,a.employee_id ,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  as Row_Num " & _
                         " From (((employees  a  inner join branch_master   b on   (a.branch_id = b.id   and a.branch_id= @intEmpId)) " & _
                         "inner join emp_common_master   c on  (a.department_id = c.id and c.tag_type = 'department' ))  " & _
                         "inner join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') ) " & _
                         "inner join  category_master_tra   f  on  a.category_id=f.id Order By iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code)) "
                    Else
                        ' Combines the branch restriction with the five permission joins, and a
                        ' row must pass both to appear.
                        SQL = "select distinct  trim(a.employee_code) as  [Employee Code]," & _
                      "clng(a.card_no) as  [Card No], (trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], " & _
                      "iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], " & _
                      "trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(f.name)  as [Category], Format(a.birth_date,'Short Date')  as [Birth Date], " & _
                      "Format(a.join_date,'Short Date') as  [Joining Date], a.gender as [EMP Gender], " & _
                      "iif(isnull(a.employment_type),' ',trim(a.employment_type))  as [Employment Type],Format(a.left_date,'dd/MM/yyyy') as  [Left Date]," & _
                      "clng(iif(isnull(a.is_active),0,a.is_active)) as is_active,a.comp_id,a.employee_id ,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  as Row_Num " & _
                      " From (((((((( employees  a  inner join branch_master   b on   (a.branch_id = b.id   and a.branch_id= @intEmpId)) " & _
                      "inner join emp_common_master   c on  (a.department_id = c.id and c.tag_type = 'department' ))  " & _
                      "inner join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') ) " & _
                      "inner join  category_master_tra   f  on  a.category_id=f.id) inner join user_app_permission g on (g.master_id = a.comp_id and g.userid = " & intCurrent_User.ToString & " and g.master_tag='company'))inner join user_app_permission h on (h.master_id = a.branch_id and h.userid = " & intCurrent_User.ToString & " and h.master_tag='branch')) inner join user_app_permission i on (i.master_id = a.department_id and i.userid = " & intCurrent_User.ToString & " and i.master_tag='department' )) inner join user_app_permission j on (j.master_id = a.designation_id and j.userid = " & intCurrent_User.ToString & " and j.master_tag='designation' )) inner join user_app_permission k on (k.master_id = a.category_id and k.userid = " & intCurrent_User.ToString & " and k.master_tag='CATEGORY') Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"
                    End If
                    ' The command is created only after SQL holds its final text and before the
                    ' parameter is added, because the parameter is attached to that command.
                    InitializeCommand(strDataBase)
                    ' OleDb binds parameters by position, and the text holds a single @intEmpId
                    ' placeholder, so one AddParameter call fills it.
                    AddParameter("@intEmpId", OleDbType.Integer, 32, intEmpId)
                End If

            ElseIf strMasterTag.ToUpper = "EMPMST_SELECTED" Then
                ' Returns the full record of one employee. Every lookup is a left join, so the
                ' employee row comes back even when a referenced master row is missing; names then
                ' fall back to ' ' or '' through iif(isnull(...)). Flags such as pf_alwd, esi_alwd
                ' and autoshift_alwd default to 'No', and dev_admin defaults to 'USER'. pt_alwd
                ' and pt_name are constants. ot_alwd, bonus_grp_id and ot_grp_id appear twice,
                ' once raw and once with a default.
                SQL = "select distinct a.employee_code, a.employee_fname," & _
                    "iif(isnull(a.employee_lname),' ',a.employee_lname) as  employee_lname, " & _
                    "iif(isnull(a.father_fname),' ',a.father_fname) as father_fname, " & _
                    "iif(isnull(a.father_lname),' ',a.father_lname) as  father_lname," & _
                    "b.name as  [Branch], c.name  as [Department],d.name  as [Designation], f.name as  [Category]," & _
                    " a.birth_date,a.join_date, a.gender , iif(isnull(a.employment_type),' ',a.employment_type) as employment_type ," & _
                    " e.name  as [Grade],a.confirm_date, a.resig_date,a.left_date, a.retire_date," & _
                    " a.card_no, iif(isnull(a.monther_fname),' ',a.monther_fname) as  monther_fname," & _
                    " iif(isnull(a.monther_lname),' ',a.monther_lname) as monther_lname, iif(isnull(a.res_address1),' ',a.res_address1)  as res_address1," & _
                    "iif(isnull(a.res_address2),' ',a.res_address2)  as res_address2,iif(isnull(a.res_pincode), ' ',res_pincode) as res_pincode," & _
                    "iif(isnull(a.per_address1),' ',a.per_address1) as  per_address1,iif(isnull(a.per_address2),' ',a.per_address2) as per_address2," & _
                    "iif(isnull(a.per_pincode),' ',a.per_pincode)  as per_pincode,iif (isnull(a.res_phone_no),' ',a.res_phone_no)as  res_phone_no," & _
                    " iif(isnull(a.res_mobile_no),' ',a.res_mobile_no) as  res_mobile_no, iif(isnull(a.email),' ',a.email) as email," & _
                    " iif(isnull(a.extension_no),' ',a.extension_no) as extension_no,iif(isnull(a.physical_status),' ',a.physical_status) as physical_status," & _
                    " iif(isnull(a.marital_status),' ',a.marital_status) as marital_status,iif(isnull(m.name),' ',m.name) as [Blood Group]," & _
                    " iif(isnull(n.name),' ',n.name)as  [EMP Nationality], iif(isnull(o.name), ' ',o.name) as  [EMP Religion], iif(isnull(p.name),' ',p.name) as  [Social Status]," & _
                    "iif (isnull(a.machine_no),' ',a.machine_no) as  machine_no, iif(isnull(a.bank_account),' ',a.bank_account)  as bank_account," & _
                    " iif(isnull(a.bank_name),' ',a.bank_name) as  bank_name, iif(isnull(a.bank_branch_name),' ',a.bank_branch_name)  as bank_branch_name," & _
                    " iif(isnull(a.code_ifsc),' ',a.code_ifsc)  as code_ifsc, iif(isnull(a.reason_resign),' ',a.reason_resign) as  reason_resign," & _
                    " a.marriage_date, iif(isnull(a.emergency_no),' ',a.emergency_no) as  emergency_no, iif(isnull(a.spouse_fname),' ',a.spouse_fname) as  spouse_fname," & _
                    "iif(isnull(a.spouse_lname),' ',a.spouse_lname)  as spouse_lname, iif(isnull(a.passport_no),' ',a.passport_no) as passport_no,a.passport_valid_dt,a.drive_licence_date, a.drive_badge_exp_date, " & _
                    "iif(isnull(a.emp_height_cms),0.00,a.emp_height_cms) as emp_height_cms, iif(isnull(a.emp_doctorname),' ',a.emp_doctorname) as emp_doctorname, iif(isnull(a.emp_identy_mark),' ',a.emp_identy_mark) as emp_identy_mark,iif (isnull(a.emp_lwf_number),' ',a.emp_lwf_number) as emp_lwf_number, " & _
                    "iif(isnull(a.total_child),0,a.total_child) as total_child, iif(isnull(a.total_child_studying),0,a.total_child_studying) as total_child_studying, iif(isnull(a.employeerfidnumber),' ',a.employeerfidnumber) as employeerfidnumber," & _
                    "iif(isnull(q.company_nm),' ',q.company_nm) as [Company Name],iif(isnull(r.name),' ',r.name)as  [Shift Group],iif(isnull(s.group_name),' ',s.group_name)as [Holiday Group],iif(isnull(t.group_name),' ',t.group_name) as [Leave Group],iif(isnull(u.name),' ',u.name) as [Roster Name],iif(isnull(v.name),' ',v.name) as  [Shift Name],iif(isnull(a.birth_Place),' ',a.birth_Place) as birth_Place,a.is_active,a.employee_id,a.ot_alwd,a.comp_id,a.branch_id,a.department_id,a.designation_id,a.grade_id,a.category_id,a.res_country_id,a.res_state_id,a.res_city_id,a.per_country_id,a.per_state_id,a.per_city_id,iif(isnull(w.grp_name),'',w.grp_name) as Pay_Grp,a.paygroup_id,a.shift_groupid,a.ot_grp_id,a.bonus_grp_id,iif(isnull(a.shift_roasterid),0,a.shift_roasterid)  as shift_roasterid ,a.shift_id,a.mode_of_payment,iif(ISNULL(a.autoshift_alwd),'No',a.autoshift_alwd) as autoshift_alwd,iif(isnull(a.login_name),' ',a.login_name) as login_name,iif(isnull(a.login_password),' ',a.login_password) as login_password,iif(isnull(a.dev_admin),'USER',a.dev_admin) as dev_admin,iif(isnull(a.pf_alwd),'No',a.pf_alwd) as pf_alwd,iif(isnull(a.pf_no),'',a.pf_no) as pf_no,iif(isnull(a.esi_alwd),'No',a.esi_alwd) as esi_alwd,iif(isnull(a.esi_no),'',a.esi_no) as esi_no,iif(isnull(a.bonus_alwd),'',a.bonus_alwd) as bonus_alwd,iif(isnull(a.bonus_grp_id),0,a.bonus_grp_id) as bonus_grp_id,iif(isnull(a.ot_alwd),'',a.ot_alwd) as ot_alwd,iif(isnull(a.ot_grp_id),0,a.ot_grp_id) as ot_grp_id,iif(ISNULL(a.probation_month),0,a.probation_month) as probation_month,iif(ISNULL(a.pan_no),'',a.pan_no) as pan_no,iif(ISNULL(a.left_reason),'',a.left_reason) as left_reason,'No' as pt_alwd,'' as pt_name,iif(ISNULL(a.aadhar_no),'',a.aadhar_no) as aadhar_no,iif(ISNULL(a.drive_licence_no),'',a.drive_licence_no)  as dl_no from ((((((((((((((((((((((employees a left  join branch_master b on a.branch_id=b.id) left  join emp_common_master c on (a.department_id=c.id and c.tag_type='department')) left  join emp_common_master d on (a.designation_id=d.id and d.tag_type='designation'))  left  join emp_common_master e on (a.grade_id=e.id and e.tag_type='grade')) left  join category_master_tra f on a.category_id=f.id) left  join country_state_city g on (a.res_city_id=g.id and g.tag_type='city')) left  join country_state_city h on (a.res_state_id=h.id and h.tag_type='state')) left  join country_state_city i on (a.res_country_id=i.id and i.tag_type='country')) left  join country_state_city j on (a.per_city_id=j.id and j.tag_type='city')) left  join country_state_city k on (a.per_state_id=k.id and k.tag_type='state')) left  join country_state_city l on( a.per_country_id=l.id and l.tag_type='country')) left  join emp_common_master m on (a.bloodgroup=m.id and m.tag_type='bloodgroup')) left   join emp_common_master n on (a.nationality=n.id and n.tag_type='nationality')) left  join emp_common_master o on (a.religion=o.id and o.tag_type='religion')) left  join emp_common_master p on (a.social_status=p.id and p.tag_type='socialstatus')) left  join company_detail q on a.comp_id=q.id) left  join emp_common_master r on (a.shift_groupid=r.id and r.tag_type='SHIFTGROUP')) left  join holidaygroup_master s on a.holiday_group=s.id) left  join leavegroup_master t on a.leave_group=t.id )left  join Roster_master u on a.shift_roasterid=u.id) left  join shift_master v on a.shift_id=v.id) left outer join paygroup_master as w on w.id=a.paygroup_id) where a.employee_id=@intEmpId"
                ' The WHERE clause holds the only placeholder, so in this branch intEmpId is an
                ' employee id and at most that employee's rows return.
                InitializeCommand(strDataBase)
                ' Same positional binding as the EMPMST branch, made after InitializeCommand.
                AddParameter("@intEmpId", OleDbType.Integer, 32, intEmpId)
            ElseIf strMasterTag.ToUpper = "EMPMSTT" Then
                ' Lists employees that have no Login_info row yet: their id is not among
                ' Login_info.emp_id, and a Null emp_id counts as 0. Company name and photo come
                ' with each row. The photo join only matches employees whose left date equals the
                ' 01/01/1900 value used throughout for staff still on roll, so employees who have
                ' left come back without a photo row. Columns use underscore names instead of
                ' bracketed labels.
                SQL = "select distinct  trim(a.employee_code) as  Employee_Code,clng(a.card_no) as  Card_No," & _
                  "(trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  Employee_Name," & _
                  " iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),'',trim(a.father_lname)) as  Father_Name," & _
                  " trim(b.name) as  Branch,trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(f.name)  as [Category],Format(a.birth_date,'Short Date')  as Birth_Date," & _
                  " Format(a.join_date,'Short Date') as  Join_Date, a.gender as  Gender,iif(isnull(a.per_address1),'',trim(a.per_address1) ) as Permanent,iif(isnull(a.res_mobile_no),'',trim(a.res_mobile_no)) as res_mobile_no,iif(isnull(a.email),'',email) as email,  " & _
                  " iif(isnull(q.company_nm),'',trim(q.company_nm)) as  company_name,a.employee_id,a.comp_id,a.branch_id,a.department_id,a.designation_id,a.grade_id,a.category_id,a.login_password ,a.login_name ,iif(isnull(x.img_data),0x,img_data) as img_data, iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  as Row_Num   From ((((((employees  a  left join branch_master   b on  a.branch_id = b.id) left join emp_common_master   c on  (a.department_id = c.id and c.tag_type = 'department' ))  " & _
                  "left join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') ) left join  category_master_tra   f  on  a.category_id=f.id) left  join company_detail q on a.comp_id=q.id) left  join tbl_image x on (a.employee_id = x.emp_id and x.img_tag = 'Employee_Photo' and  cdate( format(a.left_date,'Short Date'))=cdate('01/01/1900'))) where a.employee_id not in(select iif(isnull(emp_id),0,emp_id) as employee_id from Login_info) " & _
                  "Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  "
            ElseIf strMasterTag.ToUpper = "EMPLEAVEFORWARD" Then
                ' Lists candidates for carrying leave forward. These are employees still on roll
                ' that have an emp_leave row whose for_year falls in the previous year and no row
                ' for the current year. With current year Y, an employee with a row for Y-1 and
                ' none for Y qualifies. chk is preset to 1, so every row starts ticked. distinct
                ' collapses the identical rows that several Y-1 entries would produce.
                SQL = "select  distinct 1 as chk, a.employee_id, trim(a.employee_code) as  employee_code,clng(a.card_no) as  card_no," & _
                    " (trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  Employee_Name," & _
                    " trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(f.name)  as [Category], Format(a.join_date,'Short Date') as join_date , trim(a.gender) as [Gender],clng(iif(isnull(a.is_active),0,a.is_active)) as is_active,a.comp_id,a.branch_id,a.department_id,a.designation_id,a.category_id,a.leave_group,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_num " & _
                    " From ((((employees  a  inner join branch_master   b on   a.branch_id = b.id ) " & _
                    "inner join emp_common_master   c on  (a.department_id = c.id and c.tag_type = 'department' ))  " & _
                    "inner join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') ) " & _
                    "inner join  category_master_tra   f  on  a.category_id=f.id) " & _
                    "inner join emp_leave g on (a.employee_id=g.employee_id and (year(g.for_year)=year(date())-1))  where cdate(left_date)=cdate('01/01/1900') and g.employee_id not in (select employee_id from emp_leave where year(for_year)=year(date()))  Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"

            ElseIf strMasterTag.ToUpper = "RELEASE" Then
                ' cint makes the sort numeric, so rel_id '10' ranks above '9'. Access TOP 1
                ' returns every row tied on the sort key.
                SQL = "select top 1 a.rel_id,a.rel_version,a.rel_date,a.remarks from release_info a order by cint(rel_id) desc"
            ElseIf strMasterTag.ToUpper = "ATTENDANCE_PROCESS" Then
                ' Only assigns the statement that calls Attendance_Process; no command is created
                ' here.
                SQL = "exec Attendance_Process"
            ElseIf strMasterTag.ToUpper = "ROLE" Then
                ' Roles live in emp_common_master under tag_type 'ROLE', compared with the tag as
                ' passed. 'Assign' and 'View' are constant text columns, the same on every row.
                SQL = "select iif(isnull(a.id), ' ' ,a.id) as id, iif(isnull(a.name), ' ' , trim(a.name)) as name ," & _
                         "iif(isnull(a.disp_name), ' ' ,trim(a.disp_name)) as disp_name, iif(isnull(a.remarks),' ',trim(a.remarks)) as remarks," & _
                         " 'Assign' as assign, 'View' as view_rights from emp_common_master a where trim(a.tag_type)='" & strMasterTag & "'"

            ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "RELATIONSHIP" Then
                ' Only department and designation lists are permission-filtered, and only for
                ' users above 1. User 0 or 1, and every other tag in this group, take the
                ' unfiltered query.
                If intCurrent_User > 1 And (strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION") Then
                    ' Returns four columns. The unfiltered query below adds without_pay,
                    ' is_maternity and leave_type, so the column set depends on the user.
                    SQL = "Select iif(isnull(a.id),' ',a.id) as id, iif(isnull(a.name),' ',trim(a.name)) as name, iif(isnull(a.disp_name),' ',trim(a.disp_name)) as disp_name, iif(isnull(a.remarks),' ',trim(a.remarks)) as remarks from emp_common_master a  " & _
                          " inner join user_app_permission c on (c.master_id = a.id and c.userid = " & intCurrent_User.ToString & " and c.master_tag='" & strMasterTag & "' ) where a.tag_type='" & strMasterTag & "' "
                Else
                    ' One query serves all eleven tags because they share emp_common_master,
                    ' filtered by tag_type. Rows whose leave_tag_id matches no leavetypetag row
                    ' get ' ' for leave_type, and Null flags read 'No'.
                    SQL = "Select iif(isnull(a.id),' ',a.id) as id, iif(isnull(a.name),' ',trim(a.name)) as name, iif(isnull(a.disp_name),' ',trim(a.disp_name)) as disp_name," & _
                      "iif(isnull(a.remarks),' ',trim(a.remarks)) as remarks,iif(isnull(a.without_pay),'No',trim(a.without_pay)) as without_pay," & _
                      "iif(isnull(a.is_maternity),'No',trim(a.is_maternity)) as is_maternity,iif(isnull(b.leave_type),' ',trim(b.leave_type)) as leave_type from emp_common_master a left join leavetypetag b on (a.leave_tag_id=b.id) where a.tag_type='" & strMasterTag & "'"
                End If
            ElseIf strMasterTag.ToUpper = "USERACCESS" Then
                ' Lists the ROLE rows of emp_common_master; the tag is fixed in the text rather
                ' than taken from strMasterTag.
                SQL = "Select iif(isnull(a.id),' ',a.id) as id, iif(isnull(a.name),' ',trim(a.name)) as name," & _
                         " iif(isnull(a.disp_name),' ',trim(a.disp_name)) as disp_name, iif(isnull(a.remarks),' ',trim(a.remarks)) as remarks from emp_common_master a where a.tag_type='ROLE' "
            ElseIf strMasterTag.ToUpper = "BRANCH" Then

                ' Only user 1 sees every branch; other users are limited by their branch
                ' permissions.
                If intCurrent_User = 1 Then
                    SQL = "select [a.id] as id,iif(isnull([a.name]),'',trim([a.name])) as name,iif(isnull(a.branch_phoneno),'',trim(a.branch_phoneno)) as branch_phoneno ,iif(isnull(a.branch_mobileno),' ',a.branch_mobileno) as branch_mobileno ,iif(isnull(a.branch_email),'',trim(a.branch_email)) as branch_email,trim(iif(isnull([a.addressL1]),'',[a.addressL1])) & ' '  &  trim(iif(isnull([a.addressL2]),' ',[a.addressL2])) & ' '  &   trim(iif(isnull([b.name]),' ',[b.name])) & ' '  &   trim(iif(isnull([c.name]),' ',[c.name]))  & ' '  &   trim(iif(isnull([a.pin_code]),' ',[a.pin_code]))  & ' '  &  trim(iif(isnull([d.name]),' ',[d.name])) as address,iif(isnull(a.remarks),' ',trim(a.remarks)) as remarks,iif(isnull(a.addressL1),' ',trim(a.addressL1)) as addressL1,iif(isnull(a.addressL2),' ',trim(a.addressL2)) as addressL2,iif(isnull(d.name),' ',trim(d.name)) as country_id,iif(isnull(c.name),' ',trim(c.name)) as state_id,iif(isnull(b.name),' ',trim(b.name)) as city_id,iif(isnull(a.pin_code),' ',trim(a.pin_code)) as pin_code,iif(isnull(a.auto_series),' ',a.auto_series) as auto_series,iif(isnull(a.prefix),' ',a.prefix) as prefix,iif(isnull(a.suffix),' ',a.suffix) as suffix,iif(isnull(a.start_no),1,a.start_no) as start_no,iif(isnull(a.numeric_width),' ',a.numeric_width) as numeric_width,iif(isnull(a.pad_char),' ',a.pad_char) as pad_char,iif(isnull(a.pf_alwd),'No',a.pf_alwd) as pf_alwd,iif(isnull(a.pf_no),' ',a.pf_no) as pf_no,iif(isnull(a.pf_startfrom),'1900-01-01',a.pf_startfrom) as pf_startfrom,iif(isnull(a.pf_office),' ',a.pf_office) as pf_office,iif(isnull(a.esic_alwd),'No',a.esic_alwd) as esic_alwd,iif(isnull(a.esic_no),' ',a.esic_no) as esic_no,iif(isnull(a.esic_startfrom),'1900-01-01',a.esic_startfrom) as esic_startfrom,iif(isnull(a.esic_office),' ',a.esic_office) as esic_office from((( branch_master a left join country_state_city b on (a.city_id=b.id  and  b.tag_type='city') ) left join country_state_city c on (a.state_id=c.id and  c.tag_type='state')) left join country_state_city d on (a.country_id=d.id  and  d.tag_type='country'))"
                Else
                    ' Same columns as above, with three differences: a Null mobile number becomes
                    ' '' instead of ' ', and ', ' separates city and state in address. The inner
                    ' join on user_app_permission with master_tag 'branch' limits rows to branches
                    ' granted to the user.
                    SQL = "select [a.id] as id,iif(isnull([a.name]),'',trim([a.name])) as name,iif(isnull(a.branch_phoneno),'',trim(a.branch_phoneno)) as branch_phoneno ,iif(isnull(a.branch_mobileno),'',a.branch_mobileno) as branch_mobileno ,iif(isnull(a.branch_email),'',trim(a.branch_email)) as branch_email,trim(iif(isnull([a.addressL1]),' ',[a.addressL1])) & ' '  &  trim(iif(isnull([a.addressL2]),' ',[a.addressL2])) & ' '  &   trim(iif(isnull([b.name]),' ',[b.name])) & ', '  &   trim(iif(isnull([c.name]),' ',[c.name]))  & ' '  &   trim(iif(isnull([a.pin_code]),' ',[a.pin_code]))  & ' '  &  trim(iif(isnull([d.name]),' ',[d.name])) as address,iif(isnull(a.remarks),' ',trim(a.remarks)) as remarks,iif(isnull(a.addressL1),' ',trim(a.addressL1)) as addressL1,iif(isnull(a.addressL2),' ',trim(a.addressL2)) as addressL2,iif(isnull(d.name),' ',trim(d.name)) as country_id,iif(isnull(c.name),' ',trim(c.name)) as state_id,iif(isnull(b.name),' ',trim(b.name)) as city_id,iif(isnull(a.pin_code),' ',trim(a.pin_code)) as pin_code,iif(isnull(a.auto_series),' ',a.auto_series) as auto_series,iif(isnull(a.prefix),' ',a.prefix) as prefix,iif(isnull(a.suffix),' ',a.suffix) as suffix,iif(isnull(a.start_no),1,a.start_no) as start_no,iif(isnull(a.numeric_width),' ',a.numeric_width) as numeric_width,iif(isnull(a.pad_char),' ',a.pad_char) as pad_char,iif(isnull(a.pf_alwd),'No',a.pf_alwd) as pf_alwd,iif(isnull(a.pf_no),' ',a.pf_no) as pf_no,iif(isnull(a.pf_startfrom),'1900-01-01',a.pf_startfrom) as pf_startfrom,iif(isnull(a.pf_office),' ',a.pf_office) as pf_office,iif(isnull(a.esic_alwd),'No',a.esic_alwd) as esic_alwd,iif(isnull(a.esic_no),' ',a.esic_no) as esic_no,iif(isnull(a.esic_startfrom),'1900-01-01',a.esic_startfrom) as esic_startfrom,iif(isnull(a.esic_office),' ',a.esic_office) as esic_office  from((( branch_master a left join country_state_city b on (a.city_id=b.id  and  b.tag_type='city') ) left join country_state_city c on (a.state_id=c.id and  c.tag_type='state')) left join country_state_city d on (a.country_id=d.id  and  d.tag_type='country'))  inner join user_app_permission e on (e.master_id = a.id and e.userid = " & intCurrent_User.ToString & " and e.master_tag='branch')"
                End If

            ElseIf strMasterTag.ToUpper = "CSC" Or strMasterTag.ToUpper = "COUNTRY" Or strMasterTag.ToUpper = "STATE" Or strMasterTag.ToUpper = "CITY" Then
                ' country_state_city holds all three levels, distinguished by tag_type and linked
                ' upward through parent_id.
                If strMasterTag.ToUpper = "CSC" Then
                    ' Returns the whole table with every Null replaced by 0, name and tag_type
                    ' included, so a parent_id of 0 also stands for no parent.
                    SQL = "Select iif( isnull(a.id),0,a.id) as id, iif(isnull(a.name),0,a.name) as name, iif( isnull(a.tag_type),0,a.tag_type) as tag_type  ,iif( isnull(a.parent_id),0,a.parent_id) as parent_id" & _
                      " from country_state_city a "
                ElseIf strMasterTag.ToUpper = "COUNTRY" Then
                    ' Nulls in name and remarks become 0 here, unlike the ' ' used for STATE and
                    ' CITY.
                    SQL = "Select iif( isnull(a.id),0,a.id) as id, iif(isnull(a.name),0,trim(a.name)) as name," & _
                        "iif(isnull(a.remarks),0,trim(a.remarks)) as remarks from country_state_city a where a.tag_type='" & strMasterTag & "' "
                ElseIf strMasterTag.ToUpper = "STATE" Then
                    ' A self-join on parent_id gives each state its country's name; the inner join
                    ' drops states whose parent row is missing.
                    SQL = "Select iif(isnull(a.id),0,a.id) as id , iif(isnull(a.name),' ',trim(a.name)) as name ," & _
                        " iif(isnull(b.name),' ',trim(b.name)) as country, iif(isnull(a.remarks), ' ', trim(a.remarks)) as remarks" & _
                        " from country_state_city a inner join country_state_city b on a.parent_id=b.id where a.tag_type='" & strMasterTag & "' "
                ElseIf strMasterTag.ToUpper = "CITY" Then
                    ' Follows two parent links, city to state (b) and state to country (c); a city
                    ' is listed only when both links resolve.
                    SQL = "select a.id, iif(isnull(a.name),' ',trim(a.name)) as name,iif(isnull(a.pin_code),'',trim(a.pin_code)) as pin_code,iif(isnull(a.std_code),'',trim(a.std_code)) as std_code, iif(isnull( b.name),'',trim( b.name)) as state,iif(isnull( c.name),'',trim(c.name)) as country,iif(isnull(a.remarks),'',trim(a.remarks)) as remarks from ((country_state_city a inner join country_state_city b on a.parent_id=b.id) inner join country_state_city c on b.parent_id=c.id ) where a.tag_type='" & strMasterTag & "' "

                End If
            ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                ' Excludes the shift ids 101, 102 and 103. Missing start or end times become the
                ' 1900-01-01 date before cdate. switch maps shift_status 'N' to 'Night Shift' and
                ' 'D' to 'Day Shift', and any other value gives Null.
                SQL = "Select iif(isnull(a.id),0, a.id) as id , iif(isnull(a.name), ' ', trim(a.name)) as name, iif(isnull(a.disp_name), ' ',trim(a.disp_name)) as disp_name, cdate(iif(isnull(a.shift_start),'1900-01-01 ',trim(a.shift_start))) as shift_start,cdate( iif(isnull(a.shift_end), '1900-01-01 ',trim(a.shift_end)) ) as shift_end, iif(isnull(a.shift_minute),0,trim(a.shift_minute)) as shift_minute, iif(isnull(a.expected_minute), 0,a.expected_minute) as expected_minute, iif(isnull(a.totalbreak_no),0,a.totalbreak_no) as totalbreak_no, a.apply_month, switch (a.shift_status='N' , 'Night Shift', a.shift_status='D', 'Day Shift') as shift_status,iif(isnull(a.halfday_end),'01/01/1900',a.halfday_end) as halfday_end,iif(isnull(a.halfday_minwork),0,a.halfday_minwork) as halfday_minwork,iif(isnull(a.grace_before),0,a.grace_before) as grace_before,iif(isnull(a.grace_after),0,a.grace_after) as grace_after from shift_master a where a.id not in(101,102,103)"
            ElseIf strMasterTag.ToUpper = "SHIFTGROUP" Then
                ' Returns one row per shift group with the latest applicable_month among its
                ' grp_master_assign rows. Groups with no assignment are dropped by the inner join.
                SQL = "select distinct iif(isnull(a.id),' ',a.id) as id ,iif(isnull(a.name),' ',trim(a.name)) as name," & _
                 " iif(isnull(a.disp_name),' ',trim(a.disp_name)) as disp_name,cdate(max(b.applicable_month)) as applicable_month" & _
                        " from emp_common_master a inner join grp_master_assign b on (a.id=b.grp_id and a.tag_type='" & strMasterTag & "') group by a.id,a.name,a.disp_name"
            ElseIf strMasterTag.ToUpper = "SHIFTGROUPDTLNEW" Then
                ' Returns every shift as an unticked row (chk 0) with grp_id fixed at 0 and
                ' start/end shown as short times.
                SQL = "select 0 as chk, iif(isnull(a.id),' ', a.id) as id, 0 as grp_id, iif(isnull(a.name),' ' ,trim(a.name)) as name," & _
                "iif(isnull(a.disp_name),' ' ,trim(a.disp_name)) as disp_name, format(a.shift_start, 'Short Time') as start_time ," & _
                " format(a.shift_end, 'Short Time') as end_time from shift_master a"

            ElseIf strMasterTag.ToUpper = "EMP_Q" Then
                ' Returns qualification rows with their class name from emp_common_master. The SQL
                ' has no employee filter, and employee_id is returned on each row.
                SQL = "select iif(isnull(b.name),' ',trim(b.name)) as class_name, iif(isnull(a.college_name),' ',trim(a.college_name)) as college_name," & _
                " iif(isnull(a.marks_obtained),0,a.marks_obtained) as marks_obtained, iif(isnull(a.grade_obtained),' ', a.grade_obtained) as grade_obtained," & _
                " iif(isnull(a.passing_year),0,a.passing_year) as passing_year, iif(isnull(a.employee_id),0,a.employee_id) as employee_id, a.sno from qualification a " & _
                " inner join emp_common_master b on a.class_id=b.id where b.tag_type='QUALIFICATION'"

            ElseIf strMasterTag.ToUpper = "EMP_E" Then
                ' Returns experience rows for every employee. Numeric Nulls become 0 and text
                ' Nulls become ' '.
                SQL = "select iif(isnull(a.previous_company),' ',trim(a.previous_company)) as previous_company, iif(isnull(a.designation),' ',trim(a.designation)) as designation," & _
                        " iif(isnull(a.total_exp),0,a.total_exp) as total_exp, iif(isnull(a.annual_salary),0,a.annual_salary) as annual_salary, iif(isnull(a.reason_resign),' ',trim(a.reason_resign)) as reason_resign, iif(isnull(a.employee_id),0,a.employee_id) as employee_id,a.sno from experience a"

            ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then
                ' The inner joins keep only rosters whose category and shift group both exist.
                ' applicable_date comes from the category, not from the roster.
                SQL = "select distinct a.id, a.name,trim(b.name) as category_name, trim(c.name) as shift_grp_name," & _
                      " trim(a.pattern_type) as pattern_type  , a.start_date, a.end_date, b.applicable_date," & _
                      " iif(isnull(a.first_weekly_off),' ',trim(a.first_weekly_off)) as first_weekly_off," & _
                      " iif(isnull(a.second_weekly_off),' ',trim(a.second_weekly_off)) as second_weekly_off," & _
                      " iif(isnull(a.on_days),' ',a.on_days) as on_days, iif(isnull(a.days_status),' ',a.days_status)" & _
                      " as days_status from (roster_master a inner join category_master_tra b on a.category_id=b.id)" & _
                      " inner join emp_common_master c on (c.tag_type='shiftgroup' and c.id=a.shift_grp_id)"
            ElseIf strMasterTag.ToUpper = "EMPCATEGORY_COMBO" Then
                ' User 1 sees every category; other users see only those granted under master_tag
                ' 'CATEGORY'.
                If intCurrent_User = 1 Then
                    ' att_start_date returns only the day of the month, and 1 when missing,
                    ' because the fallback date is the first. date_count counts distinct
                    ' att_start_date values across the whole table: categories on the 1st, 1st and
                    ' 26th give 2, repeated on every row. The nested SELECT DISTINCT takes the
                    ' place of COUNT(DISTINCT), which Access SQL lacks.
                    SQL = "select distinct a.id, trim(a.name) as name, iif(isnull(a.first_weekly_off),'None',trim(a.first_weekly_off)) as first_weekly_off," & _
                    " iif(isnull(a.second_weekly_off),' ', trim(a.second_weekly_off)) as second_weekly_off,day(cdate(iif(isnull(att_start_date),'1900-01-01',att_start_date))) as att_start_date,(SELECT COUNT(*) FROM (SELECT DISTINCT att_start_date FROM category_master_tra)) as date_count from category_master_tra a"
                Else
                    ' Same columns, limited to granted categories. date_count is still computed
                    ' over all categories, not only the granted ones.
                    SQL = "select distinct a.id, trim(a.name) as name, iif(isnull(a.first_weekly_off),'None',trim(a.first_weekly_off)) as first_weekly_off," & _
                    " iif(isnull(a.second_weekly_off),' ', trim(a.second_weekly_off)) as second_weekly_off,day(cdate(iif(isnull(att_start_date),'1900-01-01',att_start_date))) as att_start_date,(SELECT COUNT(*) FROM (SELECT DISTINCT att_start_date FROM category_master_tra)) as date_count from category_master_tra a  " & _
                    " inner join user_app_permission c on (c.master_id = a.id and c.userid = " & intCurrent_User.ToString & " and c.master_tag='CATEGORY')"
                End If

            ElseIf strMasterTag.ToUpper = "COMPMST" Then
                ' User 1 sees every company; other users see only companies granted to them.
                If intCurrent_User = 1 Then
                    ' address is built with +, which in Access yields Null when any operand is
                    ' Null, while & treats Null as empty. The address lines are guarded by isnull,
                    ' but city, state, pin and country are not, so address is Null when any of
                    ' those four is Null. A non-empty city or state gets two leading spaces, pin
                    ' gets '- ', and country gets one space. user_name is the linked login name,
                    ' or 'Any' when none is linked.
                    SQL = "select a.id as id,iif(isnull(a.code),'',trim(a.code)) as  code,iif(isnull(a.company_nm),'',trim(a.company_nm)) as company_nm," & _
                        "(iif(isnull([a.addressL1]),'',trim([a.addressL1]))  + ' ' +  iif(isnull([a.addressL2]),'',trim([a.addressL2]))  + ' ' +" & _
                        "  iif(len([city_nm])>0 ,'  ' & trim([a.city_nm]), trim([a.city_nm]))  + ' '  + iif(len([a.state_nm])>0 ,'  ' & trim([a.state_nm]) ,trim([a.state_nm])) + ' ' +" & _
                          " iif(len(trim([a.pin_code]))>0 ,'- ' &  trim([a.pin_code]) ,trim([a.pin_code]))  + ' ' + iif(len(trim([a.country_nm]))>0,' ' & trim([a.country_nm]),trim([a.country_nm])) ) as address," & _
                        "iif(isnull(a.addressL1),'',trim(a.addressL1))  as  addressL1,iif(isnull(a.addressL2),'',trim(a.addressL2))  as  addressL2,iif(isnull(a.country_nm),'',trim(a.country_nm)) as country_nm ,iif(isnull(a.state_nm),'',trim(a.state_nm)) as state_nm ,iif(isnull(a.city_nm),'',trim(a.city_nm)) as city_nm ,iif(isnull(a.pin_code),'',trim(a.pin_code)) as pin_code,iif(isnull(a.phone_no),'',trim(a.phone_no)) as phone_no,iif(isnull(a.email_id),'',trim(a.email_id) ) as email_id ,iif(isnull(a.website),'',trim(a.website) ) as website,iif(isnull(a.tin_no),'',trim(a.tin_no)) as  tin_no,iif(isnull(a.pan_no),'',trim(a.pan_no)) as  pan_no,iif(isnull(a.comp_tag),'',trim(a.comp_tag)) as comp_tag,iif(isnull(a.user_id),0,a.user_id) as  user_id,iif(isnull(b.login_name),'Any',trim(b.login_name)) as  user_name,iif(isnull(a.pf_alwd),'No',trim(a.pf_alwd)) as pf_alwd,iif(isnull(a.pf_no),'',trim(a.pf_no)) as pf_no,iif(isnull(a.pf_startfrom),'1900-01-01',trim(a.pf_startfrom)) as pf_startfrom,iif(isnull(a.pf_office),'',trim(a.pf_office)) as pf_office,iif(isnull(a.esic_alwd),'No',trim(a.esic_alwd)) as esic_alwd,iif(isnull(a.esic_no),'',trim(a.esic_no)) as esic_no,iif(isnull(a.esic_startfrom),'1900-01-01',trim(a.esic_startfrom)) as esic_startfrom,iif(isnull(a.esic_office),'',trim(a.esic_office)) as esic_office,iif(isnull(a.emplr_name),'',trim(a.emplr_name)) as emplr_name,iif(isnull(a.emplr_desig),'',trim(a.emplr_desig)) as emplr_desig,iif(isnull(a.emplr_addrs),'',trim(a.emplr_addrs)) as emplr_addrs from company_detail a left  join login_info b on a.user_id=b.id"
                Else
                    ' Same columns as the unrestricted query, limited by an inner join on
                    ' user_app_permission with master_tag 'company'.
                    SQL = "select a.id as id,iif(isnull(a.code),'',trim(a.code)) as  code,iif(isnull(a.company_nm),'',trim(a.company_nm)) as company_nm," & _
                        "(iif(isnull([a.addressL1]),'',trim([a.addressL1]))  + ' ' +  iif(isnull([a.addressL2]),'',trim([a.addressL2]))  + ' ' +" & _
                        "  iif(len([city_nm])>0 ,'  ' & trim([a.city_nm]), trim([a.city_nm]))  + ' '  + iif(len([a.state_nm])>0 ,'  ' & trim([a.state_nm]) ,trim([a.state_nm])) + ' ' +" & _
                        " iif(len(trim([a.pin_code]))>0 ,'- ' &  trim([a.pin_code]) ,trim([a.pin_code]))  + ' ' + iif(len(trim([a.country_nm]))>0,' ' & trim([a.country_nm]),trim([a.country_nm])) ) as address," & _
                        "iif(isnull(a.addressL1),'',trim(a.addressL1))  as  addressL1,iif(isnull(a.addressL2),'',trim(a.addressL2))  as  addressL2,iif(isnull(a.country_nm),'',trim(a.country_nm)) as country_nm ,iif(isnull(a.state_nm),'',trim(a.state_nm)) as state_nm ,iif(isnull(a.city_nm),'',trim(a.city_nm)) as city_nm ,iif(isnull(a.pin_code),'',trim(a.pin_code)) as pin_code,iif(isnull(a.phone_no),'',trim(a.phone_no)) as phone_no,iif(isnull(a.email_id),'',trim(a.email_id) ) as email_id ,iif(isnull(a.website),'',trim(a.website) ) as website,iif(isnull(a.tin_no),'',trim(a.tin_no)) as  tin_no,iif(isnull(a.pan_no),'',trim(a.pan_no)) as  pan_no,iif(isnull(a.comp_tag),'',trim(a.comp_tag)) as comp_tag,iif(isnull(a.user_id),0,a.user_id) as  user_id, iif(isnull(b.login_name),'Any',trim(b.login_name)) as  user_name,iif(isnull(a.pf_alwd),'No',trim(a.pf_alwd)) as pf_alwd,iif(isnull(a.pf_no),'',trim(a.pf_no)) as pf_no,iif(isnull(a.pf_startfrom),'1900-01-01',trim(a.pf_startfrom)) as pf_startfrom,iif(isnull(a.pf_office),'',trim(a.pf_office)) as pf_office,iif(isnull(a.esic_alwd),'No',trim(a.esic_alwd)) as esic_alwd,iif(isnull(a.esic_no),'',trim(a.esic_no)) as esic_no,iif(isnull(a.esic_startfrom),'1900-01-01',trim(a.esic_startfrom)) as esic_startfrom,iif(isnull(a.esic_office),'',trim(a.esic_office)) as esic_office,iif(isnull(a.emplr_name),'',trim(a.emplr_name)) as emplr_name,iif(isnull(a.emplr_desig),'',trim(a.emplr_desig)) as emplr_desig,iif(isnull(a.emplr_addrs),'',trim(a.emplr_addrs)) as emplr_addrs from ( company_detail a left  join login_info b on a.user_id=b.id  ) inner join user_app_permission c on (c.master_id = a.id and c.userid = " & intCurrent_User.ToString & " and c.master_tag='company')"
                End If
            ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then
                ' A missing start_month or year_start_month becomes the 1900-01-01 date, so both
                ' columns stay date-typed.
                SQL = "select distinct iif(isnull(a.id), ' ' ,a.id) as id, iif(isnull(a.group_name), ' ',trim(a.group_name)) as group_name , iif(isnull(a.remarks),' ',trim(a.remarks)) as remarks,cdate(iif(isnull(a.start_month),'1900-01-01',a.start_month)) as start_month,cdate(iif(isnull(a.year_start_month),'1900-01-01',a.year_start_month)) as year_start_month from leavegroup_master a"
            ElseIf strMasterTag.ToUpper = "LEAVE_GROUP_ID" Then
                ' 1=2 is never true, so the inner join returns no rows; the result carries only
                ' the column layout, leave_type plus every leavegroup_master column.
                SQL = ("select b.disp_name as leave_type,a.* from leavegroup_master a inner join emp_common_master b on (a.id=b.id and 1=2)")
            ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then
                ' holiday_day is the full weekday name from the 'dddd' format. holiday_date is
                ' formatted text while h_date keeps a real date, and holiday_year comes with every
                ' row.
                SQL = "select iif(isnull(a.id),' ',a.id) as id, iif(isnull(a.name),' ',trim(a.name)) as name, format(a.holiday_date,'Short Date') as holiday_date, format(a.holiday_date,'dddd')  as holiday_day, iif(isnull(a.category),' ',trim(a.category)) as category, iif(isnull(a.remarks),' ',trim(a.remarks)) as remarks,year(a.holiday_date) as holiday_year,cdate(holiday_date) as h_date from  holiday_master a order by a.holiday_date"
            ElseIf strMasterTag.ToUpper = "HOLIDAYGROUP" Then
                ' Lists holiday groups with their remarks; Nulls become ' '.
                SQL = "select distinct iif(isnull(a.id),' ',a.id) as id, iif(isnull(a.group_name),' ',trim(a.group_name)) as group_name, iif(isnull(a.remarks), ' ', trim(a.remarks)) as remarks from holidaygroup_master a"
            ElseIf strMasterTag.ToUpper = "HOLIDAY_GROUP_ID" Then
                ' intEmpId is a year here: intEmpId = Y returns the holidays dated in Y, ordered
                ' by date, each with chk 0 and id 0. No holidaygroup_master column is selected,
                ' yet the left join repeats a holiday once per matching group row.
                SQL = "select 0 as id, iif(isnull(a.id),0,a.id) as holiday_id, 0 as chk, iif(isnull(a.name),' ',trim(a.name)) as name, iif(isnull(a.holiday_date),'01/01/1900', a.holiday_date) as holiday_date ,format(a.holiday_date,'dddd') as holiday_day, iif(isnull(a.category),' ',a.category) as category from holiday_master a left join holidaygroup_master b on a.id = b.holiday_id where year(a.holiday_date)=" & intEmpId & " order by a.holiday_date"

            ElseIf strMasterTag.ToUpper = "CATEGORY" Then
                ' Weekly offs default to 'None'. applicable_date and att_start_date fall back to
                ' the 1900-01-01 date through cdate.
                SQL = "select distinct iif(isnull(a.id),0,a.id) as id, iif(isnull(a.name), ' ', trim(a.name)) as name, cdate(iif(isnull(a.applicable_date),'1900-01-01',a.applicable_date)) as applicable_date, iif(isnull(a.first_weekly_off),'None',trim(a.first_weekly_off)) as first_weekly_off, iif(isnull(a.second_weekly_off),'None',trim(a.second_weekly_off)) as second_weekly_off, iif(isnull(a.remarks),' ', trim(a.remarks)) as remarks,cdate(iif(isnull(a.att_start_date),'1900-01-01',a.att_start_date)) as att_start_date,iif(isnull(a.probation_month),' ', trim(a.probation_month)) as probation_month from category_master_tra a"

            ElseIf strMasterTag.ToUpper = "CATEGORY_ID" Then
                ' Reads category_rules with no category filter, sorted by disp_pos. disp_pos is
                ' returned twice, the second time as rule_id.
                SQL = "select iif(isnull(a.id),0,a.id) as id, iif(isnull(a.disp_pos),0,a.disp_pos) as disp_pos, iif(isnull(a.disp_pos),0,a.disp_pos) as rule_id, iif(isnull(a.applied),0,a.applied) as applied, iif(isnull(a.name),' ',trim(a.name)) as rule_name, iif(isnull(a.time_value),0,a.time_value) as time_value, iif(isnull(a.deduct_value),'',trim(a.deduct_value)) as deduct_value from category_rules a order by disp_pos"

            ElseIf strMasterTag.ToUpper = "USER" Then
                ' UNION appends a synthetic 'Any' user with id 0 and is_active 1. The second
                ' SELECT reads login_info, so it yields one 'Any' row per login row, and UNION
                ' collapses these to one. With an empty login_info, no 'Any' row appears.
                SQL = "select iif(isnull(a.id),0,a.id) as id, iif(isnull(a.login_name),' ',a.login_name) as login_name, iif(isnull(a.user_password),' ',a.user_password) as user_password,trim(a.mobile_no) as mobile_no,a.user_emailid,a.login_type,a.permission_id,a.emp_id,a.address,a.remarks,a.is_active,a.tag_type from login_info a union select 0 as id, 'Any' as login_name, '' as user_password,'' as mobile_no,''  as user_emailid,'' as login_type,0 as permission_id,0 as emp_id,'' as address,'' as remarks,1 as is_active,'' as tag_type from login_info"


            ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                ' First day of the current year, taken from the local clock.
                Dim FromDt As DateTime = New DateTime(DateTime.Now.Year, 1, 1)
                ' Last day of that same year.
                Dim ToDate As DateTime = New DateTime(DateTime.Now.Year, 12, 31)
                Dim ToDt As String = String.Empty
                Dim FrmDt As String = String.Empty
                ' Month and day are not zero-padded, so for current year Y the range reads Y-1-1
                ' to Y-12-31.
                FrmDt = FromDt.Year.ToString() & "-" & FromDt.Month.ToString() & "-" & FromDt.Day.ToString()
                ToDt = ToDate.Year.ToString() & "-" & ToDate.Month.ToString() & "-" & ToDate.Day.ToString()
                ' Both dates are quoted into the text as the two arguments of sp_Leave_Detail_Sum.
                SQL = "exec sp_Leave_Detail_Sum '" & FrmDt & "','" & ToDt & "'"


            ElseIf strMasterTag.ToUpper = "ONDUTY_ENTRY" Then


            ElseIf strMasterTag.ToUpper = "COMP_RULES" Then

                ' Lists company rules with id above 1, ordered by disp_pos, each unticked and with
                ' value_data preset to 'No'.
                SQL = "select 0 as chk, a.id, a.disp_pos, iif(isnull(a.name),' ',trim(a.name)) as name, " & _
                      "'No' as [value_data] from company_rules a where a.id>1 order by a.disp_pos"
            ElseIf strMasterTag.ToUpper = "SELECT_COMPANY" Then
                ' Only user 1 sees every company in the pick list.
                If intCurrent_User = 1 Then
                    ' chk is 1, so every company starts ticked.
                    SQL = "select distinct 1 as chk, iif(isnull(a.company_nm),' ',trim(a.company_nm)) as company_nm, iif(isnull(a.id),' ',a.id) as id from company_detail a"
                Else
                    ' Same ticked list, limited to companies granted to the user.
                    SQL = "select distinct 1 as chk, iif(isnull(a.company_nm),' ',trim(a.company_nm)) as company_nm, iif(isnull(a.id),' ',a.id) as id from company_detail a " & _
                          " inner join user_app_permission c on (c.master_id = a.id and c.userid = " & intCurrent_User.ToString & " and c.master_tag='company')"
                End If
            ElseIf strMasterTag.ToUpper = "SELECT_BRANCH" Then
                ' Only user 1 sees every branch in the pick list.
                If intCurrent_User = 1 Then
                    ' Every branch starts ticked, and a Null id becomes 0.
                    SQL = "select 1 as chk, iif(isnull(a.name),' ',trim(a.name)) as name," & _
                        " iif(isnull(a.id),0,a.id) as id from branch_master a"
                Else
                    ' Same ticked list, limited to branches granted under master_tag 'branch'.
                    SQL = "select 1 as chk, iif(isnull(a.name),' ',trim(a.name)) as name," & _
                       " iif(isnull(a.id),0,a.id) as id from branch_master a " & _
                       " inner join user_app_permission e on (e.master_id = a.id and e.userid = " & intCurrent_User.ToString & " and e.master_tag='branch')"
                End If
            ElseIf strMasterTag.ToUpper = "SELECT_DEPARTMENT" Or _
            strMasterTag.ToUpper = "SELECT_SHIFTGROUP" Or _
            strMasterTag.ToUpper = "SELECT_DESIGNATION" Or _
            strMasterTag.ToUpper = "SELECT_GRADE" Or _
            strMasterTag.ToUpper = "SELECT_BLOODGROUP" Or _
            strMasterTag = "SELECT_NATIONALITY" Or _
            strMasterTag = "SELECT_RELIGION" Or _
            strMasterTag = "SELECT_SOCIALSTATUS" Then
                ' Maps each SELECT_ tag to the emp_common_master tag_type it lists.
                If strMasterTag.ToUpper = "SELECT_SHIFTGROUP" Then
                    ' Assigning to strMasterTag changes the shared field. After this call it holds
                    ' the bare tag, and a later call with the same value would take the SHIFTGROUP
                    ' branch instead of this one.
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
                    ' Reached only by SELECT_DEPARTMENT, since every other tag accepted by the
                    ' test above is mapped earlier.
                    strMasterTag = "DEPARTMENT"
                End If
                ' Same rule as the master lists: only department and designation are
                ' permission-filtered, and only for users above 1.
                If intCurrent_User > 1 And (strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION") Then
                    ' The rewritten tag is compared both with master_tag in user_app_permission
                    ' and with tag_type in emp_common_master.
                    SQL = "select 1 as chk, iif(isnull(a.name),' ', trim(a.name)) as name," & _
                        " iif(isnull(a.id),0,a.id) as id from emp_common_master a" & _
                        " inner join user_app_permission c on (c.master_id = a.id and c.userid = " & intCurrent_User.ToString & " and c.master_tag='" & strMasterTag & "' ) where a.tag_type='" & strMasterTag & "'"
                Else
                    ' Returns every row of the mapped tag_type, ticked, with a Null id as 0.
                    SQL = "select 1 as chk, iif(isnull(a.name),' ', trim(a.name)) as name," & _
                        " iif(isnull(a.id),0,a.id) as id from emp_common_master a where tag_type='" & strMasterTag & "'"
                End If
            ElseIf strMasterTag.ToUpper = "REP_EMP_LIST" Then
                ' User 1 gets the plain employee list; others get the permission-filtered one.
                If intCurrent_User = 1 Then

                    ' Uses no joins, so every employee is listed with ids only. Names are joined
                    ' with +, so a Null first name makes the whole name Null. left_date and
                    ' join_date are returned twice: as short dates for display and as 'yyyy-mm-dd
                    ' hh:mm:ss' text that sorts chronologically. A missing paygroup_id becomes 1.
                    SQL = "select distinct 1 as chk,trim(a.employee_code)  as [Employee Code],clng(a.card_no ) as [Card No], trim(a.employee_fname) + ' ' + iif(isnull(a.employee_lname),'',trim(a.employee_lname)) as  [Employee Name], " & _
                          "iif(isnull(a.father_fname),'',trim(a.father_fname)) + ' ' + iif(isnull(a.father_lname),'',trim(a.father_lname)) as  [Father Name]," & _
                          " Format(a.birth_date,'Short Date')  as [Birth Date], Format(a.join_date,'Short Date') as  [Joining Date],iif(isnull(employment_type),'',trim(employment_type)) as  [Employment Type],a.employee_id,a.branch_id,a.department_id,Format(a.left_date,'Short Date')  as [left date], Format(a.left_date,'yyyy-mm-dd hh:mm:ss')  as left_date, Format(a.join_date,'yyyy-mm-dd hh:mm:ss')  as join_date,a.comp_id,a.shift_groupid,a.shift_id,a.designation_id,a.grade_id,a.category_id,iif(isnull(a.paygroup_id),1,a.paygroup_id) as paygroup_id,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_Num " & _
                          " from employees a   " & _
                         "         Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"
                Else
                    ' Filters through four permission joins (branch, department, designation and
                    ' category) but not company, unlike the EMPMST list.
                    SQL = "select distinct 1 as chk,trim(a.employee_code)  as [Employee Code],clng(a.card_no ) as [Card No], trim(a.employee_fname) + ' ' + iif(isnull(a.employee_lname),'',trim(a.employee_lname)) as  [Employee Name], " & _
                         "iif(isnull(a.father_fname),'',trim(a.father_fname)) + ' ' + iif(isnull(a.father_lname),'',trim(a.father_lname)) as  [Father Name]," & _
                         " Format(a.birth_date,'Short Date')  as [Birth Date], Format(a.join_date,'Short Date') as  [Joining Date],iif(isnull(employment_type),'',trim(employment_type)) as  [Employment Type],a.employee_id,a.branch_id,a.department_id,Format(a.left_date,'Short Date')  as [left date], Format(a.left_date,'yyyy-mm-dd hh:mm:ss')  as left_date, Format(a.join_date,'yyyy-mm-dd hh:mm:ss')  as join_date,a.comp_id,a.shift_groupid,a.shift_id,a.designation_id,a.grade_id,a.category_id,iif(isnull(a.paygroup_id),1,a.paygroup_id) as paygroup_id,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_Num " & _
                         " from ((( employees a " & _
                         "  inner join user_app_permission h on (h.master_id = a.branch_id and h.userid = " & intCurrent_User.ToString & " and h.master_tag='branch')) inner join user_app_permission i on (i.master_id = a.department_id and i.userid = " & intCurrent_User.ToString & " and i.master_tag='department' )) inner join user_app_permission j on (j.master_id = a.designation_id and j.userid = " & intCurrent_User.ToString & " and j.master_tag='designation' )) inner join user_app_permission k on (k.master_id = a.category_id and k.userid = " & intCurrent_User.ToString & " and k.master_tag='CATEGORY')" & _
                         "            Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"


                End If
            ElseIf strMasterTag.ToUpper = "FILL_COMBO_ROSTER" Then
                ' Returns rosters with their category and shift group ids, and start and end dates
                ' as short-date text. The joins drop rosters whose category or shift group is
                ' missing.
                SQL = "select distinct a.id,trim(a.name) as name, iif(isnull(a.category_id),' ',a.category_id) as category_id," & _
                  " iif(isnull(a.shift_grp_id),0,a.shift_grp_id) as shift_grp_id, format(a.start_date,'Short Date') as start_date," & _
                  " format(a.end_date, 'Short Date') as end_date from (roster_master a inner  join category_master_tra b on a.category_id=b.id) inner join emp_common_master c on (c.tag_type='shiftgroup' and c.id=a.shift_grp_id)"

            ElseIf strMasterTag.ToUpper = "FILL_EMPALW" Then
                ' DateSerial with month minus one gives the first of the previous month; in
                ' January, month 0 rolls back to December of the year before. intEmpId is written
                ' into the text as a constant employee_id column, and amounts start at 0. tag_type
                ' 'E' is the kind SELECT_ALWMST labels 'Earning'.
                SQL = "select DateSerial(Year(Date()), Month(Date())-1,1) as month_date," & intEmpId & "  as employee_id, a.id as alw_id, trim(a.name) as alw_name," & _
                     " trim(a.tag_type) as alw_nature, trim(a.calculation_base) as calc_type," & _
                         " 0 as alw_amount, 0 as alw_value" & _
                     " from allowance_master a where trim(tag_type)='E'"
            ElseIf strMasterTag.ToUpper = "FILL_EMPDED" Then
                ' Same layout for tag_type 'D', which SELECT_ALWMST labels 'Deduction'.
                SQL = "select DateSerial(Year(Date()), Month(Date())-1,1) as month_date," & intEmpId & " as employee_id, a.id as alw_id, trim(a.name) as alw_name," & _
                     " trim(a.tag_type) as alw_nature, trim(a.calculation_base) as calc_type, " & _
                     "0 as alw_amount, 0 as alw_value" & _
                     " from allowance_master a where trim(tag_type)='D'"


            ElseIf strMasterTag.ToUpper = "PRINT_OPTION" Then
                ' Builds the printable field list from constants. Each arm selects from employees,
                ' so it yields one row per employee, and UNION's duplicate removal leaves one row
                ' per field. When employees is empty the list is empty. Rows are unticked and
                ' sorted by disp_pos.
                SQL = "select  m.* from (" & _
"select 0 as chk,	'Employee Code' as field_name,	1 as disp_pos  from employees    " & _
"union select 0 as chk,	'Employee Name' as field_name,	2 as disp_pos  from employees    " & _
"union select 0 as chk,	'Father Name' as field_name,	3 as disp_pos  from employees    " & _
"union select 0 as chk,	'Branch' as field_name,	4 as disp_pos  from employees    " & _
"union select 0 as chk,	'Department' as field_name,	5 as disp_pos  from employees    " & _
"union select 0 as chk,	'Designation' as field_name,	6 as disp_pos  from employees    " & _
"union select 0 as chk,	'Category' as field_name,	7 as disp_pos  from employees    " & _
"union select 0 as chk,	'Birth Date' as field_name,	8 as disp_pos  from employees    " & _
"union select 0 as chk,	'Joining Date' as field_name,	9 as disp_pos  from employees    " & _
"union select 0 as chk,	'Emp Gender' as field_name,	10 as disp_pos  from employees    " & _
"union select 0 as chk,	'Employment Type' as field_name,	11 as disp_pos  from employees    " & _
"union select 0 as chk,	'Grade' as field_name,	12 as disp_pos  from employees    " & _
"union select 0 as chk,	'Card No' as field_name,	17 as disp_pos  from employees    " & _
"union select 0 as chk,	'Mother Name' as field_name,	18 as disp_pos  from employees    " & _
"union select 0 as chk,	'Residential Address' as field_name,	19 as disp_pos  from employees    " & _
"union select 0 as chk,	'Permanent Address' as field_name,	20 as disp_pos  from employees    " & _
"union select 0 as chk,	'Phone No' as field_name,	21 as disp_pos  from employees    " & _
"union select 0 as chk,	'Mobile No' as field_name,	22 as disp_pos  from employees    " & _
"union select 0 as chk,	'Email ID' as field_name,	23 as disp_pos  from employees    " & _
"union select 0 as chk,	'Extension No' as field_name,	24 as disp_pos  from employees    " & _
"union select 0 as chk,	'Marital Status' as field_name,	26 as disp_pos  from employees    " & _
"union select 0 as chk,	'Blood Group' as field_name,	27 as disp_pos  from employees    " & _
"union select 0 as chk,	'Machine No' as field_name,	31 as disp_pos  from employees    " & _
"union select 0 as chk,	'Bank A/C No' as field_name,	32 as disp_pos  from employees    " & _
"union select 0 as chk,	'Bank Name' as field_name,	33 as disp_pos  from employees    " & _
"union select 0 as chk,	'Branch Name' as field_name,	34 as disp_pos  from employees    " & _
"union select 0 as chk,	'IFSC Code' as field_name,	35 as disp_pos  from employees    " & _
"union select 0 as chk,	'Emergency No' as field_name,	38 as disp_pos  from employees    " & _
"union select 0 as chk,	'Spouse Name' as field_name,	39 as disp_pos  from employees    " & _
"union select 0 as chk,	'Shift Name' as field_name,	46 as disp_pos  from employees     " & _
")m order by m.disp_pos"
            ElseIf strMasterTag.ToUpper = "SELECT_SHIFT" Then
                ' A shift appears once for each group it belongs to through grp_master_assign rows
                ' tagged SHIFTGROUPDTL. Shifts that belong to no group are left out.
                SQL = "select distinct 1 as chk, iif(isnull(a.name),' ',trim(a.name)) as shift_name," & _
                     " format(a.shift_start, 'Short Time') as shift_start, format(a.shift_end,'Short Time') as shift_end," & _
                        " iif(isnull(c.name),' ',trim(c.name)) as shift_group, a.id, iif(isnull(b.grp_id),0,b.grp_id) as grp_id from " & _
                        "(shift_master a inner join grp_master_assign b on " & _
                        "(a.id=b.master_id and b.tag_type='SHIFTGROUPDTL')) inner join emp_common_master c" & _
                        " on (b.grp_id=c.id and c.tag_type='SHIFTGROUP')"
            ElseIf strMasterTag.ToUpper = "SELECT_DEVICE" Then
                ' dev_code is returned under the name dev_id, and a missing code becomes 0.
                SQL = "select iif(isnull(a.dev_name),' ',trim(a.dev_name)) as dev_name, iif(isnull(a.dev_code),0,a.dev_code) as dev_id from device_info a"
            ElseIf strMasterTag.ToUpper = "LEAVEREP" Then
                ' Lists leave types sorted by their trimmed display name.
                SQL = "select distinct trim(a.disp_name) as disp_name , a.id from emp_common_master a where a.tag_type='leavetype' order by trim(a.disp_name)"
            ElseIf strMasterTag.ToUpper = "SHIFTGROUPBYDATE" Then
                ' Lists only shift groups that some roster uses, one row per distinct
                ' applicable_month.
                SQL = "select distinct iif(isnull(a.id),0,a.id) as id, iif(isnull(a.name),' ',trim(a.name)) as name," & _
                 " iif(isnull(a.disp_name),' ',trim(a.disp_name)) as disp_name, b.applicable_month as applicable_month" & _
                        " from (emp_common_master a inner join  grp_master_assign b on" & _
                        " (a.id=b.grp_id and a.tag_type='SHIFTGROUP'))  inner join roster_master c on (c.shift_grp_id = a.id)"
            ElseIf strMasterTag.ToUpper = "EMPINROSTER" Then
                ' intEmpId is a roster id here. Lists employees with at least one
                ' emp_shift_schedule row for that roster, deduplicated and sorted by padded code.
                ' card_no is trimmed before clng, so it must hold a numeric value for the
                ' conversion to succeed.
                SQL = "select distinct 0 as chk, a.employee_id, trim(a.employee_code) as employee_code," & _
                    "clng(trim(a.card_no)) as card_no, iif(isnull(a.employee_fname),' ',trim(a.employee_fname)) + ' ' + iif(isnull(a.employee_lname),' ', trim(a.employee_lname)) as [Employee Name]," & _
                     "trim(a.gender) as gender, format(a.join_date,'Short Date') as [Joining Date],format(a.left_date,'dd/MM/yyyy') as left_date, a.department_id," & _
                     " a.designation_id, a.grade_id, a.branch_id, a.comp_id, a.shift_groupid," & _
                        "iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code)) as row_num " & _
                    " from employees a inner join emp_shift_schedule b on (b.employee_id =  a.employee_id " & _
                        " and roster_id=" & intEmpId.ToString & ") order by iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code))"
            ElseIf strMasterTag.ToUpper = "NOTEMPINROSTER" Then
                ' Lists employees who fit roster intEmpId but are not yet scheduled. They share
                ' the roster's category and shift group, joined before its end date, and are still
                ' on roll. They also have no emp_shift_schedule row whose month_date falls between
                ' the roster's start and end dates.
                SQL = "select 0 as chk, a.employee_id, trim(a.employee_code) as employee_code, " & _
                      "clng(trim(a.card_no)) as card_no , iif(isnull(a.employee_fname),' ',trim(a.employee_fname)) + ' ' + iif(isnull(a.employee_lname),' ',trim(a.employee_lname)) as [Employee Name]," & _
                       " a.gender, format(a.join_date,'Short Date') as [Joining Date]  ,format(a.left_date,'Short Date') as left_date, a.department_id," & _
                     " a.designation_id, a.grade_id, a.branch_id, a.comp_id, a.shift_groupid," & _
                       "iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code)) as row_num" & _
                     " from employees a inner join roster_master b on " & _
                     " (a.category_id=b.category_id and a.shift_groupid=b.shift_grp_id) " & _
                     " where b.id=" & intEmpId.ToString & " and (a.join_date<b.end_date and left_date=cdate('1900-01-01')) and " & _
                        " not exists (select distinct p.employee_id from emp_shift_schedule p where p.employee_id=a.employee_id and" & _
                        " p.month_date between cdate(b.start_date) and cdate(b.end_date)  )" & _
                       "  order by iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code))"

            ElseIf strMasterTag.ToUpper = "FRMBACKUPFINGRE" Then

                ' Returns devices with their branch name. Dev_Location is converted with clng to
                ' match branch ids, and its raw value is also returned as Branch_id. Every row
                ' starts with chk 0.
                SQL = "select 0 as chk, trim(a.Dev_Id) as Dev_id,trim(a.Dev_Code) as Dev_code,trim(a.Dev_Name) as Dev_Name,trim(a.Dev_SortName) as Dev_SortName,trim(b.name) as Dev_Location,trim(a.Dev_Direction) as Dev_Direction,trim(a.Dev_ConType) as Dev_ConType,Brand,trim(a.Dev_Type) as Dev_Type,trim(a.Dev_Ip) as Dev_Ip,trim(a.Dev_PortNum) as Dev_PortNum ,trim(a.Dev_BaudRate) as Dev_BaudRate ,trim(a.Dev_Pwd) as Dev_Pwd ,trim(a.Dev_ComPort) as Dev_ComPort ,trim(a.Dev_LastLogDown) as Dev_LastLogDown ,trim(a.Dev_WorkingStat) as Dev_WorkingStat,Dev_Location as Branch_id,Product,server_ip,UniqueId,BIndex,IsCloud,dev_sno from Device_info a inner join branch_master b on clng(a.Dev_Location)=b.id Order by a.Dev_Name"
            ElseIf strMasterTag.ToUpper = "DEVPUNCHDOWN" Then
                ' Same device list, leaving out devices whose BIndex is 8.
                SQL = "select 0 as chk, trim(a.Dev_Id) as Dev_id,trim(a.Dev_Code) as Dev_code,trim(a.Dev_Name) as Dev_Name,trim(a.Dev_SortName) as Dev_SortName,trim(b.name) as Dev_Location,trim(a.Dev_Direction) as Dev_Direction,trim(a.Dev_ConType) as Dev_ConType,Brand,trim(a.Dev_Type) as Dev_Type,trim(a.Dev_Ip) as Dev_Ip,trim(a.Dev_PortNum) as Dev_PortNum ,trim(a.Dev_BaudRate) as Dev_BaudRate ,trim(a.Dev_Pwd) as Dev_Pwd ,trim(a.Dev_ComPort) as Dev_ComPort ,trim(a.Dev_LastLogDown) as Dev_LastLogDown ,trim(a.Dev_WorkingStat) as Dev_WorkingStat,Dev_Location as Branch_id,Product,server_ip,UniqueId,BIndex,IsCloud,dev_sno from Device_info a inner join branch_master b on (clng(a.Dev_Location)=b.id and a.BIndex<>8) Order by a.Dev_Name"

            ElseIf strMasterTag.ToUpper = "HOLIDAY_YEAR" Then
                ' Lists distinct holiday years, newest first.
                SQL = "select distinct year(a.holiday_date) as holiday_year from holiday_master a order by year(a.holiday_date)  desc"
            ElseIf strMasterTag.ToUpper = "SELECT_USER" Then
                ' Lists logins other than id 1 that hold no permission rows yet, unticked.
                SQL = "select distinct 0 as chk, iif(isnull(a.login_name),' ',a.login_name) as name," & _
                        " iif(isnull(a.id), ' ',a.id) as id from Login_info a where a.id>1 and id not in " & _
                        "(select distinct userid from user_app_permission)"
            ElseIf strMasterTag.ToUpper = "SELECT_CATEGORY" Then
                ' Every category, ticked, with Nulls as ' '.
                SQL = "select distinct 1 as chk, iif(isnull(a.name), ' ', a.name) as name, iif(isnull(a.id),' ',a.id) as id from category_master_tra a"
            ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then
                ' Returns one row per user that holds any permission row, with the login name.
                SQL = "select distinct a.userid,b.login_name from user_app_permission a inner join login_info b on a.userid=b.id"
            ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                ' Dates come back as short-date text.
                SQL = "select a.sno, a.id, a.name, format(a.from_date,'Short Date') as from_date, format(a.to_date,'Short Date') as to_date, " & _
                        "a.template_details, a.remarks from Template_Master a"

            ElseIf strMasterTag.ToUpper = "SELECT_MEMO" Then
                ' Lists templates, ticked, with Nulls as ' '.
                SQL = "select 1 as chk, iif(isnull(a.name),' ',a.name) as name, iif(isnull(a.id),' ',a.id) as id from Template_Master a"
            ElseIf strMasterTag.ToUpper = "BULK_UPDATE_EMP_LIST" Then
                ' Left joins keep every employee even when a master row is missing. Department,
                ' designation and grade join emp_common_master on id alone, without tag_type. Null
                ' ids become ' ', so the id columns can mix text and numbers.
                SQL = "select distinct 1 as chk, iif(isnull(a.employee_code),' ',a.employee_code) as [Employee Code], " & _
                      "iif(isnull(a.card_no),' ',a.card_no) as [Card No], iif(isnull(a.employee_fname),' ',a.employee_fname) + ' '+" & _
                        " iif(isnull(a.employee_lname),' ', a.employee_lname) as [Employee Name]," & _
                        " iif(isnull(a.father_fname),' ',a.father_fname) + ' ' + iif(isnull(a.father_lname),' ', a.father_lname) as [Father Name]," & _
                        " iif(isnull(b.name),' ', b.name) as [Branch]," & _
                        " iif(isnull(c.name),' ',c.name) as [Department]," & _
                        " iif(isnull(d.name),' ',d.name) as [Designation]," & _
                        " iif(isnull(e.name),' ',e.name) as [Grade]," & _
                        " format(a.birth_date,'Short Date') as [Birth Date]," & _
                        " format(a.join_date,'Short Date') as [Joining Date], a.gender as [Gender]," & _
                        " iif(isnull(a.employment_type),' ',a.employment_type) as [Employment Type]," & _
                        " iif(isnull(a.employee_id),' ',a.employee_id) as employee_id," & _
                        " iif(isnull(a.branch_id),' ',a.branch_id) as branch_id," & _
                        " iif(isnull(a.department_id),' ',a.department_id) as department_id," & _
                        " iif(isnull(a.left_date),' ',a.left_date) as [Left Date]," & _
                        "iif(isnull(a.comp_id),' ',a.comp_id) as comp_id," & _
                        " iif(isnull(a.designation_id),' ',a.designation_id) as designation_id," & _
                        " iif(isnull(a.grade_id),' ',a.grade_id) as grade_id from" & _
                        " (((((employees a left join branch_master b on a.branch_id = b.id) left join emp_common_master c on a.department_id = c.id)" & _
                        " left join emp_common_master d on a.designation_id = d.id) left join emp_common_master e on a.grade_id=e.id) left join company_detail f on a.comp_id=f.id)"

            ElseIf strMasterTag.ToUpper = "SELECT_EMPLOYEE_GROUP" Then
                ' Categories serve as the employee group list.
                SQL = "select distinct iif(isnull(a.name),' ',a.name) as name, iif(isnull(a.id),' ',a.id) as id from category_master_tra a"
            ElseIf strMasterTag.ToUpper = "SELECT_HOLIDAYGROUP" Then
                ' Grouping by name and id collapses duplicate rows; HAVING a.id>0 drops rows with
                ' an id of 0 or below.
                SQL = "select iif(isnull(a.group_name),' ',trim(a.group_name)) as name, iif(isnull(a.id),' ',a.id) as id from holidaygroup_master a group by a.group_name, a.id having a.id>0"

            ElseIf strMasterTag.ToUpper = "CHECK_DATES" Then
                ' Returns every tracked date of one employee; intEmpId is concatenated into the
                ' text as a number.
                SQL = "select employee_code,birth_date ,join_date,confirm_date,resig_date,retire_date,Marriage_Date,left_date  from employees where employee_id = " & intEmpId
            ElseIf strMasterTag.ToUpper = "REPORTGROUPCONFIG" Then
                ' Lists report groups sorted by name, with text fields trimmed.
                SQL = "select id,trim(a.name) as name,trim(a.shortname) as shortname,a.reportconfig_id,a.empconfig_id,a.withdate,trim(a.tag_type) as tag_type from ReportGroupMain a order by a.name"
            ElseIf strMasterTag.ToUpper = "EMAILCONFIQ" Then
                ' Returns mail server settings with text fields trimmed; a Null host becomes ''.
                SQL = "select sno,id,trim(a.sender) as [sender],trim(a.mformat) as [mformat],trim(iif(isnull(a.host),'',a.host)) as [host],trim(a.username) as [username],trim(a.password) as [password],trim(a.fromadress) as fromadress,trim(a.smtp_server) as smtp_server,a.smtp_port,trim(a.is_default) as is_default  from EmailSetup a"
            ElseIf strMasterTag.ToUpper = "SCHEDULER" Then
                ' A type of 'SMSEMAIL' is shown as 'SMS & Email'; other types pass through
                ' trimmed.
                SQL = "SELECT distinct id,trim(a.short_name) as short_name ,trim(a.name) as name,iif(trim(a.type)='SMSEMAIL','SMS & Email',trim(a.type)) as type  FROM scheduler_master a"
            ElseIf strMasterTag.ToUpper = "REPORTCONFIGTRA" Then
                ' Returns distinct report configuration rows, ordered by name.
                SQL = "select distinct report_groupid,name,shortname,weekdayno,tag_type,filterby,leavetype,groupby,attdevice,punchstatus,punchfrom from Report_Group_Tra order by name"
            ElseIf strMasterTag.ToUpper = "REPORTTRANS" Then
                ' Same report groups, reduced to name columns and unticked.
                SQL = "select distinct report_groupid,name,shortname,0 as chk from Report_Group_Tra order by name"
            ElseIf strMasterTag.ToUpper = "REPORTEMPTRANS" Then
                ' Lists distinct employee report relations, unticked.
                SQL = "select distinct id,name,shortname,0 as chk from ReportGroupEmpRelation order by name"
            ElseIf strMasterTag.ToUpper = "REPORTGROUPEMP" Then
                ' GROUP BY over all three selected columns gives the same rows as DISTINCT,
                ' ordered by name.
                SQL = "select id,name,shortname from ReportGroupEmpRelation group by id,name,shortname  order by name"
            ElseIf strMasterTag.ToUpper = "APP_RULES" Then
                ' applied doubles as the tick column and value_data is renamed value; rows follow
                ' disp_pos.
                SQL = "select applied as chk,id,disp_pos,name,value_data as [value] from App_Config order by disp_pos"
            ElseIf strMasterTag.ToUpper = "USERAPPROVER" Then
                ' Lists logins not yet present as emp_userid in tbl_approvelmaster, with employee
                ' details when a linked employee exists. The left join gives ' ' codes for logins
                ' without one.
                SQL = "select a.id,iif(isnull(b.employee_code),' ',trim(b.employee_code)) as  employee_code,iif(isnull(b.card_no),' ',trim(b.card_no)) as  card_no,iif(isnull(a.login_name),' ',trim(a.login_name))  as login_name,(trim(b.employee_fname)  & ' ' & iif(isnull(b.employee_lname),' ',trim(b.employee_lname))) as Employee_Name   from  Login_info a left  join employees b on a.emp_id =b.employee_id where a.id not in (select emp_userid from tbl_approvelmaster) order by a.login_name"
            ElseIf strMasterTag.ToUpper = "APPROVER" Then
                ' switch turns one-letter codes into labels. Tag_Type L, o and A become Leave, On
                ' Duty and Attendance; User_Type U and E become User and Employee; Role_Type N and
                ' S become Normal and Super. An unlisted code yields Null. Access compares text
                ' without regard to case, so 'O' matches 'o' as well.
                SQL = "select A.sno, A.emp_userid,trim(b.login_name) as userName,trim(switch (A.Tag_Type='L','Leave', A.Tag_Type='o','On Duty',A.Tag_Type='A', 'Attendance')) as ApprovelType,trim(switch (A.User_Type='U','User',A.User_Type='E','Employee')) as UserType,trim(switch (A.Role_Type='N','Normal',A.Role_Type='S','Super')) as RoleType from tbl_ApprovelMaster A inner join login_info b on a.emp_userid=b.id "
            ElseIf strMasterTag.ToUpper = "APPROVELMASTER_INFO" Then
                ' Builds the same statement as APPROVER.
                SQL = "select A.sno, A.emp_userid,trim(b.login_name) as userName,trim(switch (A.Tag_Type='L','Leave', A.Tag_Type='o','On Duty',A.Tag_Type='A', 'Attendance')) as ApprovelType,trim(switch (A.User_Type='U','User',A.User_Type='E','Employee')) as UserType,trim(switch (A.Role_Type='N','Normal',A.Role_Type='S','Super')) as RoleType from tbl_ApprovelMaster A inner join login_info b on a.emp_userid=b.id "

            ElseIf strMasterTag.ToUpper = "GETEMPINFO" Then
                ' Only assigns the call to spp_Employeeinfo.
                SQL = "exec spp_Employeeinfo"

            ElseIf strMasterTag.ToUpper = "SMSCONFIQ" Then
                ' Returns every SMS setup row as stored.
                SQL = "SELECT [id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[Authentication_tag],[sms_body],[remarks] FROM tbl_SmsSetup"

            ElseIf strMasterTag.ToUpper = "TEMPLATE" Then
                ' Template settings, with text fields trimmed.
                SQL = "select id,trim(name) as name,trim(short_name) as short_name ,trim(Process_name) as Process_name,trim(Template_tag) as Template_tag,Process_tag,trim(mailheader) as  mailheader,trim(remarks) as remarks  from tbl_TemplateConfig"


            ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                ' Returns every SMS API row as stored.
                SQL = "select id,name,short_name,api,message,remarks from tbl_sms_api"

            ElseIf strMasterTag.ToUpper = "APIGRID" Then
                ' intEmpId is the master id of the SMS API whose field rows are listed.
                SQL = "select mst_id,trim(a.field_name) as field_name ,trim(a.field_value) as field_value ,trim(a.is_fixed) as is_fixed,trim(a.tag) as tag from tbl_smsapi_tran a where a.mst_id= " & intEmpId & " "

            ElseIf strMasterTag.ToUpper = "FIELDSAMPLE" Then
                ' Returns one row combining an employee with attendance, leave, shift, company,
                ' summary and pay data. Hour columns turn minutes into h:mm: Tot_Min 135 gives
                ' 135\60 = 2 and Format(135 Mod 60,'00') = '15', so '2:15', and Null minutes give
                ' '0:00'. Net Paid subtracts deductions from earnings. With no ORDER BY, which row
                ' TOP 1 returns is not fixed.
                SQL = "select  top 1 a.employee_code as [Employee Code],a.employee_fname+' '+a.employee_lname as [Employee Name],a.card_no as [Card No],a.father_fname+' '+a.father_lname as [Father Name],a.email as [Email ID],a.res_address1 as [Address],a.res_mobile_no as [Mobile No],format(a.birth_date,'Short Date') as [Birth Date],format(a.join_date,'Short Date') as [Joining Date],a.bank_name as [Bank Name],a.bank_account as [Bank A/C No],b.name as Department,c.name as Designation,d.name as Branch,e.Att_month as [Punch Month],e.In_Time as [In Time],e.Out_Time as [Out Time],e.In_Time as [Punch Time],e.shift_late_minute as [Late Arrival Minute],e.shift_late_minute as [Early Arrival Minute],e.early_dep_minute as [Early Departure Minute],e.early_dep_minute as [Late Departure Minute],e.break_minute as [Break Minute],(iif(isnull(e.Tot_Min),0,e.Tot_min)\60 & ':'  & Format(iif(isnull(e.Tot_Min),0,e.Tot_min) Mod 60,'00')) as [Work Hrs],f.leave_from as [Leave From],f.leave_till as [Leave To],f.reason as [Leave Reason],f.remarks as [Approver Remarks] ,g.balance as [Balance Leave],g.opening as [Opening Leave],g.opening-g.balance as [Total Taken],format(e.Att_month,'Short Date') as [Date From],format(e.Att_month,'Short Date') as [Date To],e.remarks as Remarks,format(e.Att_month,'Short Date') as [Attendance Month],h.name as Shift,format(h.shift_start,'Short Time') as [Shift Start],format(h.shift_end,'Short Time') as [Shift End],(iif(isnull(h.shift_minute),0,h.shift_minute)\60 & ':'  & Format(iif(isnull(h.shift_minute),0,h.shift_minute) Mod 60,'00'))   as [Shift Hrs],i.name as [Work Status],(iif(isnull(e.ot_minute),0,e.ot_minute)\60 & ':'  & Format(iif(isnull(e.ot_minute),0,e.ot_minute) Mod 60,'00')) as [OT Hrs],j.company_nm as [Company Name],j.addressL1 as [Company Address],k.tot_absent as [Total Absent],k.tot_present as [Total Present],k.tot_ot as [Total On Duty],k.tot_holiday as [Total Holiday],k.tot_weeklyoff as [Total Weekly Off],k.tot_leave as [Total Leave],k.tot_att_days as [Total Attendance],e.Att_month as [Salary Month],l.alw_value as [Total Earning],m.alw_value as [Total Deduction],l.alw_value-m.alw_value as [Net Paid],p.employee_fname +' '+p.employee_lname as [Leave Approver],q.name as [Leave Type],format(f.leave_from,'Short Month') as [Leave Month]  From ((((((((((((((( employees a left  join emp_common_master b on (a.department_id=b.id and b.tag_type='DEPARTMENT'))  left  join emp_common_master c on (a.designation_id=c.id  and c.tag_type='DESIGNATION'))  left  join branch_master d on a.branch_id=d.id )  left  join FinalDay_Attendance e on a.employee_id=e.Emp_id ) left  join emp_leave_entry f on a.employee_id =f.employee_id ) left  join emp_leave g on a.employee_id=g.employee_id )  left  join shift_master h on a.shift_id=h.id )  left  join emp_common_master i on i.id=e.work_id )  left  join company_detail j on j.id=a.comp_id)  left  join emp_working_tra k on k.employee_id=a.employee_id)  left  join emp_allowance_master l on (a.employee_id=l.employee_id  and l.alw_nature='E' ))  left outer join emp_allowance_master m on (a.employee_id=m.employee_id  and m.alw_nature='D'))  left outer join tbl_team o on o.emp_id=a.employee_id )  left outer join employees p on o.App_id =p.employee_id )  left outer join emp_common_master q on (q.id=f.leave_id and q.tag_type='LEAVETYPE')) "

            ElseIf strMasterTag.ToUpper = "CUSTOM_REPORT" Then
                ' Lists distinct report types, each with id 0.
                SQL = "select distinct 0 as id, report_type from tbl_ReportTemplate"

            ElseIf strMasterTag.ToUpper = "REPORTTEMPLATE" Then
                ' Returns every report template row as stored.
                SQL = "select * from tbl_ReportTemplate"

            ElseIf strMasterTag.ToUpper = "LEAVEREP" Then
                SQL = "select  distinct disp_name ,id from emp_common_master where tag_type='leavetype' order by disp_name"

            ElseIf strMasterTag.ToUpper = "TEAM_MEMBER_INFO" Then
                ' Lists employees with team and approver details. The left joins add the
                ' employee's login (S), that login's approver entry when User_Type is 'U' (h), and
                ' the tbl_team row (G). Missing links become 0 or ''. Aasigned is the employee's
                ' own id when a team row exists, and 0 otherwise. Unlike EMPMST, a Null is_active
                ' becomes 1.
                SQL = "select  distinct a.employee_id, trim(a.employee_code) as  [Employee_Code]," & _
                    "clng(a.card_no) as  Card_No, (trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee_Name], " & _
                    "trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(f.name)  as [Category]," & _
                    "Format(a.join_date,'Short Date') as  [join_date], trim(a.gender) as [Gender], " & _
                    "Format(a.left_date,'dd/MM/yyyy') as  [Left_Date],clng(iif(isnull(a.is_active),1,a.is_active)) as is_active," & _
                    "a.comp_id,a.branch_id ,a.department_id ,a.designation_id,a.category_id,iif(ISNULL(g.emp_id),0,g.emp_id)as Aasigned,iif(ISNULL(G.App_id),0,G.App_id)as Approvel_Id ,iif(isnull(g.Tag_Type),'',g.Tag_Type) as Tag_Type,iif(isnull(S.id),0,S.id) as Employee_userId  ,iif(isnull(h.emp_userid),0,h.emp_userid) as emp_userid,iif(isnull(h.Role_Type),'',trim(h.Role_Type)) as Role_Type,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.Employee_Code,49),trim(a.employee_code))   as Row_num " & _
                    " From ((((((employees  a  inner join branch_master   b on   a.branch_id = b.id ) " & _
                    "inner join emp_common_master   c on  (a.department_id = c.id and c.tag_type = 'department' ))  " & _
                    "inner join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') ) " & _
                    "inner join  category_master_tra   f  on  a.category_id=f.id ) left join login_info S on A.employee_id=S.emp_id ) left join  tbl_ApprovelMaster h on (S.id=h.emp_userid and h.User_Type='U') ) left  join tbl_team G on A.employee_id=g.emp_id " & _
                    " order by   iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.Employee_Code,49),trim(a.employee_code)) "

            ElseIf strMasterTag.ToUpper = "SELECT_LEAVEGROUP" Then
                ' Lists leave groups with their start month; a Null name becomes ''.
                SQL = "select distinct  id,iif(isnull(a.group_name),'',trim(a.group_name)) as  group_name,start_month from leavegroup_master a"
            ElseIf strMasterTag.ToUpper = "MASTER_LOG" Then
                ' Returns audit entries, one row per changed field. The left joins keep entries
                ' that have no field details or an unknown user, and show '' instead.
                SQL = "select iif(isnull(a.tran_date),'',trim(a.tran_date))  as [Transaction Date],iif(isnull(a.button_name),'',trim(a.button_name))  as [Master Name],iif(isnull(a.tran_type),'',trim(a.tran_type))  as [Action],iif(isnull(b.field_set),'',trim(b.field_set))   as [Field]," & _
                     " iif(isnull(b.prev_set_value),'',trim(b.prev_set_value))  as [Previous Value],iif(isnull(b.curr_set_value),'',trim(b.curr_set_value))   as [Current Value],iif(isnull(c.login_name),'',trim(c.login_name))  as [Done By], iif(isnull(a.status),'',trim(a.status)) as [Status] " & _
                     "from (( tbl_log_detail a left  join tbl_log_detail_tran b  on a.tran_id = b.tran_id) left  join login_info c on a.[user_id] = c.id)"
            ElseIf strMasterTag.ToUpper = "SELECT_MASTER" Then
                ' Puts 'All' ahead of the distinct button names. Both arms read tbl_log_detail, so
                ' an empty log gives no 'All' row.
                SQL = "select 'All' as Master from tbl_log_detail union Select distinct trim(button_name) as Master from tbl_log_detail"
            ElseIf strMasterTag.ToUpper = "SELECT_ALL_USERID" Then
                ' Distinct user ids found in the log.
                SQL = "select distinct [user_id] as id from tbl_log_detail"
            ElseIf strMasterTag.ToUpper = "LOG_USER" Then
                ' Lists only logins that appear in the log.
                SQL = "select distinct  iif(isnull(a.login_name),'',trim(a.login_name)) as UserName, a.id from login_info a inner join tbl_log_detail b on a.id = b.[user_id]"
            ElseIf strMasterTag.ToUpper = "SELECT_USERID" Then
                ' Distinct log ids.
                SQL = "select distinct  id from tbl_log_detail"
            ElseIf strMasterTag.ToUpper = "COUNT_IMPORT" Then
                ' Returns two rows: the employee count tagged EMP and the tmpImport count tagged
                ' IMPORT. The differing tags keep both rows through UNION even when the counts are
                ' equal.
                SQL = "select count(*) as cnt, 'EMP' as tag from employees union select count(*), 'IMPORT' from tmpImport"
            ElseIf strMasterTag.ToUpper = "CATEGORY_PROCESS" Then
                ' intEmpId is a category id; returns the ids of the employees in it.
                SQL = "select distinct employee_id from employees where category_id=" & intEmpId & "  "
            ElseIf strMasterTag.ToUpper = "LEAVEGROUP_PROCESS" Then
                ' intEmpId is a leave group id here. For each employee in that group whose group
                ' has an applied rule (applied = 1), it returns the employee's category and the
                ' day of month of that category's att_start_date, grouped per category and
                ' employee.
                SQL = "select b.employee_id,a.id as category_id,max(day(a.att_start_date)) as start_day" & _
                      " from ( category_master_tra a inner join employees b on a.id=b.category_id)" & _
                      " inner join leavegroup_master_rules c on b.leave_group=c.leave_group where b.leave_group=" & intEmpId & " and c.applied=1 group by a.id,b.employee_id"
            ElseIf strMasterTag.ToUpper = "EMP_SHIFTID" Then
                ' Returns the employee's shift with its start and end times; the employee filter
                ' sits inside the join condition.
                SQL = "select a.shift_id,b.shift_start,b.shift_end from employees a inner join shift_master b on (b.id=a.shift_id and a.employee_id=" & intEmpId & ")"
            ElseIf strMasterTag.ToUpper = "BANKMST" Then
                ' Returns banks with city, state and country names from country_state_city; the
                ' columns named country_id, state_id and city_id carry names. is_active defaults
                ' to true, audit dates to the 1900-01-01 date and audit users to 0.
                SQL = "Select a.id as id,iif(isnull(a.bank_name),'',trim(a.bank_name)) as  bank_name,iif(isnull(a.disp_name),'',trim(a.disp_name)) as disp_name,iif(isnull(a.ifsc_code),'',trim(a.ifsc_code)) as ifsc_code,iif(isnull(a.account_no),'',trim(a.account_no)) as account_no,iif(isnull(a.bank_add),'',trim(a.bank_add)) as bank_add,iif(isnull(d.name),'',trim(d.name)) as country_id,iif(isnull(c.name),'',trim(c.name)) as state_id,iif(isnull(b.name),'',trim(b.name)) as city_id,iif(isnull(a.pin_code),'',trim(a.pin_code)) as pin_code,iif(isnull(a.bank_phone_no),'',trim(a.bank_phone_no)) as bank_phone_no,iif(isnull(a.bank_email),'',trim(a.bank_email)) as bank_email,iif(isnull(a.bank_website),'',trim(a.bank_website)) as bank_website,iif(isnull(a.contact_name),'',trim(a.contact_name)) as contact_name,iif(isnull(a.contact_add),'',trim(a.contact_add)) as contact_add,iif(isnull(a.contact_mobile_no),'',trim(a.contact_mobile_no)) as contact_mobile_no,iif(isnull(a.contact_email),'',trim(a.contact_email)) as contact_email,iif(isnull(a.remarks),'',trim(a.remarks)) as remarks,iif(ISNULL(a.is_active),true,a.is_active) as is_active,iif(ISNULL(a.cdate),'1900-01-01',a.cdate) as cdate,iif(ISNULL(a.mdate),'1900-01-01',a.mdate) as mdate,iif(ISNULL(a.cuser),0,a.cuser) as cuser,iif(ISNULL(a.muser),0,a.muser) as muser from ((( bank_master a " & _
                     "left join country_state_city b on (a.city_id=b.id and b.tag_type='city')) left join country_state_city c on (a.state_id=c.id and c.tag_type='state')) left join country_state_city d on (a.country_id=d.id and d.tag_type='country')) "
            ElseIf strMasterTag.ToUpper = "PAYGRPMST" Then
                ' Every field, id included, is trimmed into text, with '' for Null.
                SQL = "select distinct iif(isnull(id),'',trim(id)) as id,iif(isnull(grp_name),'',trim(grp_name)) as grp_name,iif(isnull(app_date),'',trim(app_date)) as app_date,iif(isnull(remarks),'',trim(remarks)) as remarks,iif(isnull(is_active),'',trim(is_active)) as is_active from paygroup_master "
            ElseIf strMasterTag.ToUpper = "PAYGRPMST_FILL_GRID" Then
                ' Lists every earning allowance. The left join picks pay group intEmpId's
                ' paygroup_master row for that allowance, and chk is 1 when such a row exists.
                SQL = "select iif(b.id is not null,1,0) as chk,iif(isnull(a.name),'',trim(a.name)) as alw_name,iif(isnull(a.disp_name),'',trim(a.disp_name)) as disp_name,iif(isnull(a.calculation_base),'',trim(a.calculation_base)) as calculation_base,iif(isnull(a.calculation_style),'',trim(a.calculation_style)) as calculation_style,b.sno,iif(isnull(b.id),'',trim(b.id)) as id,iif(isnull(b.grp_name),'',trim(b.grp_name)) as grp_name,iif(isnull(b.app_date),'',trim(b.app_date)) as app_date,iif(isnull(a.id),'',trim(a.id)) as alw_id,iif(isnull(b.amount),'',trim(b.amount)) as amount,iif(isnull(b.remarks),'',trim(b.remarks)) as remarks,iif(isnull(b.is_active),'',trim(b.is_active)) as is_active,iif(isnull(b.cdate),'',trim(b.cdate)) as cdate,iif(isnull(b.mdate),'',trim(b.mdate)) as mdate,iif(isnull(b.cuser),'',trim(b.cuser)) as cuser,iif(isnull(b.muser),'',trim(b.muser)) as muser from allowance_master as a left join paygroup_master b on (a.id=b.alw_id and b.id=" & intEmpId & ") where a.tag_type='E' "
            ElseIf strMasterTag.ToUpper = "SLABMST" Then
                ' The left join gives one row per slab and range; slabs without ranges get ' ' for
                ' date_apply.
                SQL = "select distinct a.id as id,iif(isnull(a.name),'',trim(a.name)) as name,iif(isnull(a.max_amt),0,trim(a.max_amt)) as max_amt,iif(isnull(a.calc_mode),'',trim(a.calc_mode)) as calc_mode,iif(isnull(a.calc_type),'',trim(a.calc_type)) as calc_type,iif(isnull(a.ded_type),'',trim(a.ded_type)) as ded_type,iif(isnull(a.formula_txt),'',trim(a.formula_txt)) as formula_txt,iif(isnull(a.formula_id),'',trim(a.formula_id)) as formula_id,iif(isnull(a.remarks),'',trim(a.remarks)) as remarks,iif(isnull(b.date_apply),' ',b.date_apply) as date_apply from slab_master as a left join slab_master_tra as b on a.id=b.master_id"
            ElseIf strMasterTag.ToUpper = "SLABMST_FILL_ALLOWANCE" Then
                ' Lists every earning allowance with status 1 when mstformula_tra links it to slab
                ' intEmpId under master_tag 'SLAB', and 0 otherwise. master_id is the slab id
                ' written in as a constant.
                SQL = "select iif(b.master_id is not null,1,0) as status,b.sno," & intEmpId & " as master_id,a.id  as alw_id,'SLAB' as master_tag,a.name as alw_name from allowance_master as a left join mstformula_tra as b on (a.id=b.alw_id and b.master_id=" & intEmpId & "  and b.master_tag='SLAB') WHERE a.tag_type='E' order by a.id "
            ElseIf strMasterTag.ToUpper = "SLABMST_SLAB_RANGE" Then
                ' Returns every range row of slab intEmpId.
                SQL = "select * from slab_master_tra where master_id  = " & intEmpId & " "
            ElseIf strMasterTag.ToUpper = "GET_AttSUMMARY".ToUpper Then
                ' Returns dashboard counts, one row per label, ordered by Sno. Present: employees
                ' on roll who punched today and have no approved leave covering today. Absent: on
                ' roll, no punch today, no such leave. Leave and On Duty split approved leave
                ' covering today on leave_id 1006. MIS Punch counts odd punch totals yesterday (3
                ' punches gives 3 mod 2 = 1). Early Dep: yesterday's last punch before shift end,
                ' with at least two punches. Late Arrival: today's first punch after shift start
                ' plus time_value minutes, in categories with rule_id 12; start 09:00 with
                ' time_value 10 makes 09:12 late.
                SQL = "select 'Present' as objName,count(M.emp_id ) as ObjCnt,1 as Sno from (select distinct emp_id from tran_DeviceAttRec where Format (Punch_RawDate, 'dd/MM/yyyy')= Format (Date(), 'dd/MM/yyyy') ) as M inner join employees a on (M.emp_id=a.employee_id and cdate(a.left_date) =cdate('01-01-1900')) where a.employee_id not in (select employee_id from emp_leave_entry where is_approved='A' and cdate(leave_from)<= cdate(Format (Date(), 'Short Date')) and cdate(leave_till)>=cdate(Format (Date(), 'Short Date') )) Union select 'Absent' as objName,count(M.employee_id ) as ObjCnt,2 as Sno from (select a.employee_id,Punch_RawDate from (select distinct emp_id,Punch_RawDate from tran_DeviceAttRec where Format (Punch_RawDate, 'dd/MM/yyyy')= Format (Date(), 'dd/MM/yyyy') ) as M right join employees a on a.employee_id=M.emp_id where Punch_RawDate is null and cdate(a.left_date) =cdate('01-01-1900')) as M where M.employee_id not in (select employee_id from emp_leave_entry where is_approved='A' and cdate(leave_from)<= cdate(Format (Date(), 'Short Date')) and cdate(leave_till)>=cdate(Format (Date(), 'Short Date') )) Union select 'Leave' as objName, count( M.ObjCnt) as ObjCnt,3 as Sno from (select distinct (a.employee_id) as ObjCnt from employees a inner join emp_leave_entry b on a.employee_id=b.employee_id where leave_id<>1006 and is_approved='A' and cdate(leave_from)<=cdate(Format (Date(), 'Short Date')) and cdate(leave_till)>=cdate(Format (Date(), 'Short Date')) ) M union select 'On Duty' as objName, count( M.ObjCnt) as ObjCnt,4 as Sno from (select distinct (a.employee_id) as ObjCnt from employees a inner join emp_leave_entry b on a.employee_id=b.employee_id where leave_id=1006 and is_approved='A' and cdate(leave_from)<= cdate(Format (Date(), 'Short Date')) and cdate(leave_till)>=cdate(Format (Date(), 'Short Date')) ) M Union select 'Connected Device' as objName,count(dev_id) as ObjCnt,5 as Sno from device_info Union select 'Not Connected Device' as objName,count(dev_id) as ObjCnt,6 as Sno from device_info Union select 'Active Employee' as objName,count(employee_id) as ObjCnt,12 as Sno from employees a where cdate(a.left_date) =cdate('01-01-1900') union select 'Left Employee' as objName,count(employee_id) as ObjCnt,11 as Sno from employees where cdate(left_date)<>cdate('01-01-1900') Union select 'New Joining' as objName, count(employee_id) as ObjCnt,10 as Sno from employees where month(join_date)= month(Date()) and year(join_date)=year(Date()) union select 'MIS Punch' as objName, count(m.emp_id) as ObjCnt,7 as Sno  from (select distinct a.emp_id,count(a.att_punchrecdate) as TotPunch,cint(count(a.att_punchrecdate) mod 2) as punchstatus from tran_DeviceAttRec a inner join employees e on (e.employee_id=a.Emp_id and cdate(e.left_date)=cdate('1900-01-01') ) where datevalue(a.Att_PunchRecDate)=dateadd('d',-1,datevalue(Date())) group by a.emp_id) m where m.punchstatus>0 union select 'Early Dep' as objName, count(m.emp_id) as ObjCnt,8 as Sno from (select distinct a.emp_id,format(max(a.att_punchrecdate),'HH:mm') as punchTime from ((tran_DeviceAttRec a inner join employees e on (e.employee_id=a.Emp_id and cdate(e.left_date)=cdate('1900-01-01'))) inner join shift_master b on (e.shift_id=b.id)) where datevalue(a.Att_PunchRecDate)=dateadd('d',-1,datevalue(Date())) group by a.emp_id,b.shift_end having format(max(a.att_punchrecdate),'HH:mm')<format(b.shift_end,'HH:mm') and count(a.att_punchrecdate)>1 )m union select 'Late Arrival' as objName, count(m.emp_id) as ObjCnt,9 as Sno from (select distinct a.emp_id,format(min(a.att_punchrecdate),'HH:mm') as punchTime from (((tran_DeviceAttRec a inner join employees e on (e.employee_id=a.Emp_id and cdate(e.left_date)=cdate('1900-01-01'))) inner join category_master_tra r on (r.id=e.category_id and r.rule_id=12)) inner join shift_master b on (e.shift_id=b.id)) where datevalue(a.Att_PunchRecDate)=datevalue(Date()) group by a.emp_id,b.shift_start,r.time_value having format(min(a.att_punchrecdate),'HH:mm') >format(dateadd('n',r.time_value,b.shift_start), 'HH:mm'))m order by sno"
            ElseIf strMasterTag.ToUpper = "FILL_CHART" Then
                ' Returns daily counts for the seven days from six days ago through today, taken
                ' from FinalDay_Attendance by work_id. 1004 counts as Absent; 1005, or an in_time
                ' after 00:00, as Present; 1006 as OD; below 1000 as Leave; 1001 to 1003 with
                ' in_time 00:00 as WOH. Each count is a correlated subquery per Att_month, and
                ' Null counts become 0. str() keeps a leading space for positive numbers, so day 7
                ' reads ' 7'.
                SQL = "select cdate(m.Att_Month) as Att_Month,str(m.dt_month) as Dt_Month,iif(isnull(m.Absent),0,m.Absent) as Absent,iif(isnull(m.Present),0,m.Present) as Present,iif(isnull(m.OD),0,m.OD) as OD,iif(isnull(m.Leave),0,m.Leave) as Leave,iif(isnull(m.WOH),0,m.WOH) as WOH from (select distinct cdate(a.Att_month) as Att_month,cint(day(a.Att_month)) as dt_month,(select distinct count(emp_id) from FinalDay_Attendance where work_id=1004 and Att_month=a.Att_month group by Att_month) as Absent,(select distinct count(emp_id) from FinalDay_Attendance where (work_id=1005 or format(in_time,'HH:mm')>'00:00') and Att_month=a.Att_month group by Att_month) as Present,(select distinct count(emp_id) from FinalDay_Attendance where work_id=1006 and Att_month=a.Att_month group by Att_month) as OD,(select distinct count(emp_id) from FinalDay_Attendance where work_id<1000 and Att_month=a.Att_month group by Att_month) as Leave,(select distinct count(emp_id) from FinalDay_Attendance where work_id in (1001,1002,1003) and Att_month=a.Att_month and (format(in_time,'HH:mm')='00:00') group by Att_month) as WOH from FinalDay_Attendance a where a.Att_Month between dateadd('d',-6,Date()) and cdate(Date()) ) m"
            ElseIf strMasterTag.ToUpper = "LEAVETYPETAG" Then
                ' Returns every leave type tag as stored.
                SQL = "select leave_type,disp_name,pay_status,id from leavetypetag"
            ElseIf strMasterTag.ToUpper = "FILL_LEAVE_COMBO" Then
                ' switch maps id 23 to 99999 for sorting, so that leave type comes last: ids 5, 23
                ' and 40 sort as 5, 40, 23. The aliases cross over: leave_type carries the display
                ' name and disp_name carries the leavetypetag type.
                SQL = "select 0 as id,a.id as leave_id,iif(isnull(a.disp_name),'',a.disp_name) as leave_type,iif(isnull(b.leave_type),'',b.leave_type) as disp_name " & _
                      " from emp_common_master a left join LeaveTypeTag b on a.leave_tag_id=b.id where a.tag_type='LEAVETYPE' order by switch(a.id=23,99999,true,a.id)"
            ElseIf strMasterTag.ToUpper = "COMP_OFF" Then
                ' Returns comp-off rules, each unticked.
                SQL = "select 0 as chk, rule_id,rule_Name,rule_Value,applied from compoff_rules"
            ElseIf strMasterTag.ToUpper = "BACKUP_EMP" Then
                ' Lists employees still on roll, leaving out employee intEmpId.
                SQL = "select employee_id as Eid,employee_code as Ecode,employee_fname & ' ' & iif(isnull(employee_lname),'',employee_lname) as Ename from employees where cdate(left_date)=cdate('1900-01-01') and employee_id<>" & intEmpId & " "
            ElseIf strMasterTag.ToUpper = "TOTALALW" Then
                ' Sums one employee's earning amounts. An employee with no earning rows gives no
                ' row rather than 0.
                SQL = "select employee_id,sum(alw_amount) as GrandTotalAlw from emp_allowance_tra where employee_id=" & intEmpId & " and alw_nature='E' group by employee_id"
            ElseIf strMasterTag.ToUpper = "SELECT_BANK" Then
                ' Lists only active banks, sorted by name.
                SQL = "select id,bank_name as name from bank_master where is_active=true order by bank_name"
            ElseIf strMasterTag.ToUpper = "HOLIDAYID" Then
                ' Lists holidays that fall in any month flagged IsCalcMonth in Calc_Month.
                SQL = "select a.name, a.holiday_date,a.id from holiday_master a " & _
                      " inner join Calc_Month b  on (month(a.holiday_date)=month(b.att_month) and YEAR (a.holiday_date)= YEAR (b.att_month) and b.IsCalcMonth=true)"
            ElseIf strMasterTag.ToUpper = "EMP_DEVICEINFO" Then
                ' Lists devices located at the employee's branch. Both sides of each comparison
                ' are cast with cint so text and numbers compare, and rows are ordered by
                ' zero-padded device code.
                SQL = "select a.Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,a.dev_location as dev_location_id,b.id as Empbranchid,iif(isnumeric(trim(a.Dev_Code))=True, right(String(49,'0') + a.Dev_Code,49),trim(a.Dev_Code)) as row_num" & _
                      " from ((Device_info a inner join branch_master b on cint(a.Dev_Location)=cint(b.id)) inner join employees c on cint(c.branch_id)=cint(a.Dev_Location)) where c.employee_id=" & intEmpId & " Order by iif(isnumeric(trim(a.Dev_Code))=True, right(String(49,'0') + a.Dev_Code,49),trim(a.Dev_Code))"
            ElseIf strMasterTag.ToUpper = "EMP_MINDEVICEINFO" Then
                ' Returns every device with its id, code and location only.
                SQL = "select Dev_Id,Dev_Code,Dev_Location from Device_info"
            ElseIf strMasterTag.ToUpper = "CALC_MONTH" Then
                ' switch turns each Boolean flag into the text 'True' or 'False', with Null
                ' treated as 'False'; rows run in month order.
                SQL = "select id,att_month,switch(iif(Isnull(IsCalcMonth),'False',IsCalcMonth)=True,'True',True,'False') as IsCalcMonth,cdate,cuser,mdate,muser,switch(iif(ISNULL(IsCalcSalary),'False',IsCalcSalary)=True,'True',True,'False') as IsCalcSalary  from Calc_Month order by cdate(att_month)"
            ElseIf strMasterTag.ToUpper = "ISCALCMONTH" Then
                ' Returns other Calc_Month rows (id different from intEmpId) already flagged
                ' IsCalcMonth; an empty result means no other month carries the flag.
                SQL = "select * from calc_month where id <> " & intEmpId.ToString() & " and isCalcMonth=true"
            ElseIf strMasterTag.ToUpper = "ISCALCSALARY" Then
                ' Same check for the IsCalcSalary flag.
                SQL = "select * from calc_month where id <> " & intEmpId.ToString() & " and isCalcSalary=true"
            ElseIf strMasterTag.ToUpper = "PAYROLL_YEAR" Then
                ' Lists distinct payroll years, newest first.
                SQL = "select distinct year(att_month) as PayrollYear from Calc_Month order by year(att_month) desc"
            ElseIf strMasterTag.ToUpper = "SELECT_EMPGRP" Then
                ' Grouping by name and id removes duplicate rows; every row starts ticked.
                SQL = "SELECT 1 as chk,iif(ISNULL(name),'',name) as name,id FROM category_master_tra GROUP BY name,id ORDER BY name"
            ElseIf strMasterTag.ToUpper = "SELECT_PAYGRP" Then
                ' Grouping by name and id removes duplicate rows; every row starts ticked.
                SQL = "select 1 as chk,iif(ISNULL(grp_name),'',grp_name) as name,id from paygroup_master GROUP BY grp_name,id order by grp_name"
            ElseIf strMasterTag.ToUpper = "SELECT_ALWMST" Then
                ' name fills both name and disp_name. switch labels tag_type D as Deduction and E
                ' as Earning, and anything else as ''.
                SQL = ("select 1 as chk,iif(ISNULL(name),'',name) as name,iif(ISNULL(name),'',name) as disp_name,switch(tag_type='D','Deduction',tag_type='E','Earning',true,'') as tag_type,id from allowance_master order by tag_type desc,disp_pos asc")
            ElseIf strMasterTag.ToUpper = "BACKUPEMPSTATUS" Then
                ' Reads the backup requirement from the row with leave_id 1010 in the employee's
                ' leave group.
                SQL = "select b.BackupEmp_Req  from employees a inner join leavegroup_master  b on (a.leave_group=b.id and a.employee_id=" & intEmpId & " and b.leave_id=1010)"
            ElseIf strMasterTag.ToUpper = "LEAVE_COMPOF_DATE" Then
                ' Lists one employee's unused comp-off days; a day counts when Is_used is False or
                ' Null. work_id 1005 shows as 'OT/P' and others by work name. is_approved reads
                ' 'Available' when the linked leave entry is missing or '0'. Only entries with
                ' Tran_id above 0 join to leave entries.
                SQL = "select distinct Att_month as date_,format(Att_month,'dd-mm-yyyy') as Att_month,switch(work_id=1005,'OT/P',true,c.name) as name,switch(iif(isnull(b.is_approved),'0',b.is_approved)='0' ,'Available',true,'') as is_approved,iif(isnull(a.Is_used),False,a.Is_used) as Is_used from ((emp_compoffdays a left join emp_leave_entry b on (b.employee_id=a.Emp_id and b.Tran_id=a.Tran_id and b.Tran_id>0 )) left join emp_common_master c on (c.id=a.work_id)) where Emp_id=" & intEmpId & " and iif(isnull(a.Is_used),False,a.Is_used)=False order by Att_month asc"
            ElseIf strMasterTag.ToUpper = "GETLEAVE" Then
                ' Reads the rules of the leave_id 1010 row in the employee's leave group. A rule
                ' Gender of 'Both' is replaced by the employee's own gender.
                SQL = "select a.is_encash,switch(a.Gender='Both',b.gender,True,a.Gender) as Gender,a.MaxContinue,a.MaxAlwdMonthly,b.gender as empgender,a.BackupEmp_Req, a.IsTlAllocate   from leavegroup_master a inner join employees b on (a.id=b.leave_group and b.employee_id=" & intEmpId & " and a.leave_id=1010)"
            ElseIf strMasterTag.ToUpper = "CONSUMEDCOMPOFF" Then
                ' Lists comp-off days linked to leave entries against attendance ('ATT'). Status A
                ' shows as Consumed, P as Pending, and others as stored.
                SQL = "select m.* from (select distinct format(a.Att_Month,'dd-mm-yyyy') as Att_Month,format(a.Taken_date,'dd-mm-yyyy') as Taken_date,c.name,switch(b.is_approved='A','Consumed',b.is_approved='P','Pending',True,b.is_approved) as is_approved,iif(isnull(a.Is_used),False,a.Is_used) as Is_used from ((emp_compoffdays a inner join emp_leave_entry b on (b.employee_id=a.Emp_id and b.Tran_id=a.Tran_id and a.agnst_tag='ATT')) left join emp_common_master c on (c.id=a.work_id)) where Emp_id=" & intEmpId & ") m order by Att_Month"
            ElseIf strMasterTag.ToUpper = "GETATTLOG".ToUpper Then
                ' intEmpId works as a switch here, not as an id.
                If intEmpId = 0 Then
                    ' Returns the ten most recent punches before the end of today. Access TOP also
                    ' returns rows tied on the punch time, so more than ten can come back.
                    SQL = "select top 10 format(a.att_punchrecdate,'yyyy-mm-dd hh:mm:ss') as PunchTime,a.Dev_Id as DevCode,b.Employee_Code as EmpCode,b.employee_fname+ ' ' + iif(isnull(b.employee_lname),'',b.employee_lname) as  EmpName  from (tran_deviceattrec a inner join employees b on (a.emp_id=b.employee_id)) where att_punchrecdate<cdate(format(Date(),'yyyy-mm-dd')+' 23:59:59') order by att_punchrecdate desc, iif(isnumeric(b.Employee_Code)=True, right(String(49,'0') + b.Employee_Code,49),b.Employee_Code) asc"
                Else
                    ' Returns every punch from today, newest first, with ties broken by padded
                    ' employee code.
                    SQL = "select format(a.att_punchrecdate,'yyyy-mm-dd hh:mm:ss') as PunchTime,a.Dev_Id as DevCode,b.Employee_Code as EmpCode,b.employee_fname+ ' ' + iif(isnull(b.employee_lname),'',b.employee_lname) as  EmpName  from (tran_deviceattrec a inner join employees b on (a.emp_id=b.employee_id)) where format(att_punchrecdate,'yyyy-mm-dd')=format(Date(),'yyyy-mm-dd') order by att_punchrecdate desc, iif(isnumeric(b.Employee_Code)=True, right(String(49,'0') + b.Employee_Code,49),b.Employee_Code) asc"
                End If
            ElseIf strMasterTag.ToUpper = "CURRENTEMPTRANSFER" Then
                ' User 1 gets every employee for transfer; others get the permission-filtered
                ' list.
                If intCurrent_User = 1 Then
                    ' Inner joins require branch, department, designation, grade and category rows
                    ' to exist, while the holiday, leave and shift groups are optional. The left
                    ' join to grp_master_assign can give one row per assignment of the shift
                    ' group, and distinct removes the identical ones.
                    SQL = "select distinct 0 as chk,trim(a.employee_code)  as [Employee Code],clng(a.card_no ) as [Card No], trim(a.employee_fname) + ' ' + iif(isnull(a.employee_lname),'',trim(a.employee_lname)) as  [Employee Name],b.name as  Branch,c.name as  Department,d.name as Designation,f.name  as Category,e.name as Grade,iif(isnull(g.group_name),'',g.group_name) as holidaygrp,iif(isnull(h.group_name),'',h.group_name) as leavegrp,j.name as  shiftgrp,k.company_nm,a.branch_id,a.department_id,a.category_id,a.designation_id,a.is_active,a.comp_id,a.leave_group,a.shift_groupid,a.holiday_group,a.grade_id,a.employee_id,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_Num " & _
                           "from ((((((((((employees a inner join branch_master b on  (a.branch_id= b.id)) inner join emp_common_master  c on  (a.department_id=c.id and c.tag_type='department' )) inner join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation')) inner join emp_common_master   e  on  (a.grade_id = e.id and e.tag_type='grade')) inner join  category_master_tra   f  on  (a.category_id=f.id)) left join holidaygroup_master g on (a.holiday_group=g.id)) left join leavegroup_master h on (a.leave_group=h.id)) left  join grp_master_assign i on (i.grp_id=a.shift_groupid)) left join emp_common_master j on (j.id=i.grp_id and j.tag_type='SHIFTGROUP')) left join company_detail k on (a.comp_id=k.id)) Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code)) asc"
                Else
                    ' Adds all five permission joins, so only employees whose company, branch,
                    ' department, designation and category are all granted to the user appear.
                    SQL = "select distinct 0 as chk,trim(a.employee_code)  as [Employee Code],clng(a.card_no ) as [Card No], trim(a.employee_fname) + ' ' + iif(isnull(a.employee_lname),'',trim(a.employee_lname)) as  [Employee Name],b.name as  Branch,c.name as  Department,d.name as Designation,f.name  as Category,e.name as Grade,iif(isnull(g.group_name),'',g.group_name) as holidaygrp,iif(isnull(h.group_name),'',h.group_name) as leavegrp,j.name as  shiftgrp,k.company_nm,a.branch_id,a.department_id,a.category_id,a.designation_id,a.is_active,a.comp_id,a.leave_group,a.shift_groupid,a.holiday_group,a.grade_id,a.employee_id,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_Num" & _
                           " from (((((((((((((((employees" & _
                           " a inner join branch_master b on  (a.branch_id= b.id)) " & _
                           "inner join emp_common_master  c on  (a.department_id=c.id and c.tag_type='department' )) " & _
                           "inner join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation')) " & _
                           "inner join emp_common_master   e  on  (a.grade_id = e.id and e.tag_type='grade')) " & _
                           "inner join  category_master_tra   f  on  (a.category_id=f.id)) " & _
                           "inner join user_app_permission p on (p.master_id=a.comp_id and p.userid=" & intCurrent_User.ToString & " and p.master_tag='company')) " & _
                           "inner join user_app_permission q on (q.master_id = a.branch_id and q.userid=" & intCurrent_User.ToString & " and q.master_tag='branch')) " & _
                           "inner join user_app_permission r on (r.master_id = a.department_id and r.userid=" & intCurrent_User.ToString & " and r.master_tag='department' )) " & _
                           "inner join user_app_permission s on (s.master_id = a.designation_id and s.userid=" & intCurrent_User.ToString & " and s.master_tag='designation' )) " & _
                           "inner join user_app_permission t on (t.master_id = a.category_id and t.userid=" & intCurrent_User.ToString & " and t.master_tag='CATEGORY')) " & _
                           "left join holidaygroup_master g on (a.holiday_group=g.id)) left join leavegroup_master h on (a.leave_group=h.id)) left  join grp_master_assign i on (i.grp_id=a.shift_groupid)) left join emp_common_master j on (j.id=i.grp_id and j.tag_type='SHIFTGROUP')) left join company_detail k on (a.comp_id=k.id)) Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code)) asc"
                End If

            End If

        Catch ex As Exception
            ' Rethrows as a plain Exception carrying the original message. Its InnerException is
            ' the caught exception's own inner exception, not the caught exception, so the
            ' original type and stack trace are not carried along.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
