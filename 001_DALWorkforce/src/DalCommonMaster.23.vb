' Builds an employee listing query in one of three SQL dialects and loads its rows into a DataSet.
' GetMaster_FldInfo reads the strMasterTag member to choose the query. A tag from the long list of
' employee field names gives the common employee columns, plus extra columns for that field for
' some tags. "SHIFT GROUP" gives the same columns plus the shift name. The text is written to the
' SQL member, and then InitializeCommand and FillDataSet run with the same database type.
' strMasterTag must be set before the call, and tags and database types are matched
' case-insensitively through ToUpper.
Partial Public Class DalCommonMaster
    Inherits DALBase


#Region "Creating One Common Reference IN DATABASE For Each Master:"

    ''' <summary>
    ''' Returns a DataSet holding the rows of the query chosen by strDbType and strMasterTag. "SQL"
    ''' (the default) and "ACCESS" each select their own branch. Any other strDbType falls to the
    ''' last branch, which uses nvl, || and to_char syntax. A Nothing strDbType fails at ToUpper and
    ''' surfaces through the Catch below.
    ''' </summary>
    Public Function GetMaster_FldInfo(Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            ' A new, empty DataSet is made on each call and filled below under the table name
            ' Master_info; it is returned only if nothing throws.
            Dim dsFldInfo As New DataSet
            ' Extra select-list fragment for the chosen tag. Each value starts with a comma so it
            ' can be appended right after the fixed columns. It stays empty for tags that need no
            ' extra column.
            Dim fld_more_trans As String = ""
            Dim fld_more_trans_IA As String = ""
            ' SQL branch, written with isnull, convert style 103 (dd/mm/yyyy text), space and
            ' replicate.
            If strDbType.ToUpper = "SQL" Then

                ' All employee-field tags share one query. Tags in this list with no case below
                ' still get the full column set, only without extra columns; examples are
                ' DESIGNATION, GENDER, LEFT DATE and UPDATE_BULK_EMP. A tag that is neither in
                ' this list nor "SHIFT GROUP" leaves SQL unassigned in this method, so the fill
                ' below runs with whatever SQL already held.
                If strMasterTag.ToUpper = "EMPLOYEE NAME" Or strMasterTag.ToUpper = "FATHER NAME" Or strMasterTag.ToUpper = "MOTHER NAME" _
                    Or strMasterTag.ToUpper = "SPOUSE NAME" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "BRANCH / LOCATION" _
                    Or strMasterTag.ToUpper = "COMPANY" Or strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "GRADE" _
                        Or strMasterTag.ToUpper = "BLOOD GROUP" Or strMasterTag.ToUpper = "RELIGION" _
                        Or strMasterTag.ToUpper = "SOCIAL STATUS" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "GENDER" _
                        Or strMasterTag.ToUpper = "EMPLOYMENT TYPE" Or strMasterTag.ToUpper = "OT APPLICABLE" Or strMasterTag.ToUpper = "EMPLOYEE CODE" _
                        Or strMasterTag.ToUpper = "CARD NUMBER" Or strMasterTag.ToUpper = "DATE OF BIRTH" Or strMasterTag.ToUpper = "JOINING DATE" _
                        Or strMasterTag.ToUpper = "LEFT DATE" Or strMasterTag.ToUpper = "MARITAL STATUS" Or strMasterTag.ToUpper = "PHYSICAL STATUS" Or strMasterTag.ToUpper = "CONFIRM DATE" _
                    Or strMasterTag.ToUpper = "RESIGNED DATE" Or strMasterTag.ToUpper = "MARRIAGE DATE" Or strMasterTag.ToUpper = "RETIRED DATE" _
                    Or strMasterTag.ToUpper = "EMPLOYEE CODE" Or strMasterTag.ToUpper = "CARD NUMBER" Or strMasterTag.ToUpper = "RESIGN REASON" _
                    Or strMasterTag.ToUpper = "BANK ACCOUNT NO" Or strMasterTag.ToUpper = "BANK NAME" Or strMasterTag.ToUpper = "BANK BRANCH" _
                    Or strMasterTag.ToUpper = "IFSC CODE" Or strMasterTag.ToUpper = "PHONE NO" Or strMasterTag.ToUpper = "MOBILE NO" Or strMasterTag.ToUpper = "EXTN NO" Or strMasterTag.ToUpper = "EMERGENCY NO" Or strMasterTag.ToUpper = "EMAIL" Or strMasterTag.ToUpper = "BIRTH PLACE" _
                    Or strMasterTag.ToUpper = "EMPLOYEE GROUP" Or strMasterTag.ToUpper = "HOLIDAY GROUP" Or strMasterTag.ToUpper = "BULK_UPDATE_EMP_LIST" Or strMasterTag.ToUpper = "UPDATE_BULK_EMP" Then

                    ' Name tags add the first and last parts as separate columns beside the
                    ' combined name columns of the base query, with NULL shown as an empty string.
                    If strMasterTag.ToUpper = "EMPLOYEE NAME" Then
                        fld_more_trans = ",isnull(a.employee_fname,'') [First Name]" & ",isnull(a.employee_lname,'') [Last Name]"
                    ElseIf strMasterTag.ToUpper = "FATHER NAME" Then
                        fld_more_trans = ",isnull(a.father_fname,'') [Father's First Name]" & ",isnull(a.father_lname,'') [Father's Last Name]"
                    ElseIf strMasterTag.ToUpper = "MOTHER NAME" Then
                        fld_more_trans = ",isnull(a.monther_fname ,'') [Mother's First Name]" & ",isnull(a.monther_lname ,'') [Mother's Last Name]"
                    ElseIf strMasterTag.ToUpper = "SPOUSE NAME" Then
                        fld_more_trans = ",isnull(a.spouse_fname  ,'') [Spouse's First Name]" & ",isnull(a.spouse_Lname  ,'') [Spouse's Last Name]"
                    ElseIf strMasterTag.ToUpper = "MARITAL STATUS" Then
                        fld_more_trans = ",ISNULL(a.marital_status,'') [Marital Status]"
                    ElseIf strMasterTag.ToUpper = "PHYSICAL STATUS" Then
                        ' Physical status is the only extra column in this branch with a non-empty
                        ' default: a NULL shows as Good.
                        fld_more_trans = ",ISNULL(a.physical_status,'Good') [Physical Status]"
                    ElseIf strMasterTag.ToUpper = "BLOOD GROUP" Then
                        fld_more_trans = ",ISNULL(a.bloodgroup,'') [Blood Group]"
                    ElseIf strMasterTag.ToUpper = "RELIGION" Then
                        fld_more_trans = ",ISNULL(a.religion ,'') [Religion]"
                    ElseIf strMasterTag.ToUpper = "SOCIAL STATUS" Then
                        fld_more_trans = ",ISNULL(a.Social_Status,'') [Social Status]"
                    ElseIf strMasterTag.ToUpper = "NATIONALITY" Then
                        fld_more_trans = ",ISNULL(a.nationality,'') [Nationality]"
                    ElseIf strMasterTag.ToUpper = "OT APPLICABLE" Then
                        ' Here a NULL ot_alwd shows as an empty string, while the ACCESS and
                        ' fallback branches show No.
                        fld_more_trans = ",ISNULL(a.ot_alwd,'') [OT Applicable]"
                    ElseIf strMasterTag.ToUpper = "CONFIRM DATE" Then
                        ' Date tags use convert style 103, which gives two-digit day, two-digit
                        ' month and four-digit year separated by slashes. No isnull wraps them, so
                        ' a NULL date stays NULL.
                        fld_more_trans = ",CONVERT (varchar(10),a.confirm_date,103) [Confirm Date]"
                    ElseIf strMasterTag.ToUpper = "RESIGNED DATE" Then
                        ' resig_date, marriage_date, retire_date, reason_resign, bank_account and
                        ' bank_name are written without the a. prefix. They resolve to employees
                        ' only while no joined table has a column of the same name.
                        fld_more_trans = ",CONVERT (varchar(10),resig_date,103) [Resign Date]"
                    ElseIf strMasterTag.ToUpper = "MARRIAGE DATE" Then
                        fld_more_trans = ",CONVERT (varchar(10),marriage_date,103) [Marriage Date]"
                    ElseIf strMasterTag.ToUpper = "RETIRED DATE" Then
                        fld_more_trans = ",CONVERT (varchar(10),retire_date,103) [Retire Date]"
                    ElseIf strMasterTag.ToUpper = "RESIGN REASON" Then
                        fld_more_trans = ",ISNULL(reason_resign,'') [Resign Reason]"
                    ElseIf strMasterTag.ToUpper = "BANK ACCOUNT NO" Then
                        fld_more_trans = ",ISNULL(bank_account ,'') [Bank Account No]"
                    ElseIf strMasterTag.ToUpper = "BANK NAME" Then
                        fld_more_trans = ",ISNULL(bank_name ,'') [Bank Name]"
                    ElseIf strMasterTag.ToUpper = "BANK BRANCH" Then
                        fld_more_trans = ",ISNULL(a.bank_branch_name ,'') [Bank Branch Name]"
                    ElseIf strMasterTag.ToUpper = "IFSC CODE" Then
                        fld_more_trans = ",ISNULL(a.code_ifsc ,'') [IFSC Code]"
                    ElseIf strMasterTag.ToUpper = "PHONE NO" Then
                        fld_more_trans = ",ISNULL(a.res_phone_no  ,'') [Phone No]"
                    ElseIf strMasterTag.ToUpper = "MOBILE NO" Then
                        fld_more_trans = ",ISNULL(a.res_mobile_no ,'') [Mobile No]"
                    ElseIf strMasterTag.ToUpper = "EXTN NO" Then
                        fld_more_trans = ",ISNULL(a.extension_no ,'') [Extension No]"
                    ElseIf strMasterTag.ToUpper = "EMERGENCY NO" Then
                        fld_more_trans = ",ISNULL(a.Emergency_No ,'') [Emergency No]"
                    ElseIf strMasterTag.ToUpper = "EMAIL" Then
                        fld_more_trans = ",ISNULL(a.email,'') [Email]"
                    ElseIf strMasterTag.ToUpper = "BIRTH PLACE" Then
                        fld_more_trans = ",ISNULL(a.birth_Place,'') [Birth Place]"
                    ElseIf strMasterTag.ToUpper = "HOLIDAY GROUP" Then
                        ' This extra column keeps the raw name holiday_group instead of a spaced
                        ' caption, in all three branches.
                        fld_more_trans = ",ISNULL(a.holiday_group ,'') holiday_group"
                    Else
                        fld_more_trans = ""
                    End If

                    ' Common query for the field tags. chk is the constant 1 on every row. Name
                    ' parts are joined with one space, with a NULL part becoming '', and a NULL
                    ' left_date shows as 01/01/1900. Left outer joins keep an employee even
                    ' without a matching branch, department, designation, grade or company row;
                    ' department, designation and grade all match emp_common_master by id alone.
                    ' For row_num, a numeric code is left-padded with zeros to 49 characters, so 7
                    ' (48 zeros then 7) sorts before 42 (47 zeros then 42). A non-numeric code is
                    ' just left(code,49), since replicate('',50) adds nothing.
                    SQL = "select distinct 1 as chk, isnull(a.employee_code,'') [Employee Code],ISNULL(a.card_no,'')[Card No],isnull(a.employee_fname,'') + space(1) + isnull(a.employee_lname,'') [Employee Name], isnull(a.father_fname,'') + space(1) + isnull(a.father_lname,'') [Father Name], isnull(b.name,'') [Branch], isnull(c.name,'') [Department], isnull(d.name,'') [Designation],ISNULL(e.name,'') [Grade],  convert(varchar(10),a.birth_date,103) [Birth Date], convert(varchar(10),a.join_date,103) [Joining Date], a.gender as [Gender], isnull(employment_type,'') [Employment Type],ISNULL(a.employee_id,'') employee_id, ISNULL(a.branch_id,'') branch_id,ISNULL(a.department_id,'') department_id, convert(varchar(10),ISNULL(a.left_date,'01/01/1900'),103) as [Left Date],ISNULL(a.comp_id,'') comp_id,ISNULL(a.designation_id,'') designation_id,ISNULL(a.grade_id,'') grade_id,a.shift_id,a.shift_groupid,a.category_id " & fld_more_trans & _
                          ",(case when isnumeric(a.employee_code)=1 then right(replicate('0',50)+a.employee_code,49) else left(a.employee_code+replicate('',50),49) end) as row_num " & _
                                            " from employees a left outer join branch_master b on a.branch_id = b.id left outer join emp_common_master c on a.department_id = c.id left outer join emp_common_master d on a.designation_id = d.id left outer join emp_common_master e on a.grade_id=e.id left outer join company_detail f on a.comp_id=f.id order by row_num"
                ElseIf strMasterTag.ToUpper = "SHIFT GROUP" Then
                    ' SHIFT GROUP returns the same columns plus shift_master's name as Shift Name.
                    ' NULL shift_groupid, shift_id and category_id become 0 here, while the
                    ' field-tag query returns them as stored. Row_num is the constant 0 and there
                    ' is no ORDER BY, so rows come in whatever order the server returns. The
                    ' ACCESS and fallback SHIFT GROUP queries, by contrast, sort by code.
                    SQL = "select distinct 1 as chk, isnull(a.employee_code,'') [Employee Code],ISNULL(a.card_no,'')[Card No],isnull(a.employee_fname,'') + space(1) + isnull(a.employee_lname,'') [Employee Name], isnull(a.father_fname,'') + space(1) + isnull(a.father_lname,'') [Father Name], isnull(b.name,'') [Branch], isnull(c.name,'') [Department], isnull(d.name,'') [Designation],ISNULL(e.name,'') [Grade],  convert(varchar(10),a.birth_date,103) [Birth Date], convert(varchar(10),a.join_date,103) [Joining Date], a.gender as [Gender], isnull(employment_type,'') [Employment Type],ISNULL(a.employee_id,'') employee_id, ISNULL(a.branch_id,'') branch_id,ISNULL(a.department_id,'') department_id, convert(varchar(10),ISNULL(a.left_date,'01/01/1900'),103) as [Left Date],ISNULL(a.comp_id,'') comp_id,ISNULL(a.designation_id,'') designation_id,ISNULL(a.grade_id,'') grade_id, isnull(a.shift_groupid,0) shift_groupid,isnull(a.shift_id,0) shift_id,isnull(category_id,0) category_id,isnull(g.name,'') [Shift Name],0 as Row_num    from employees a left outer join branch_master b on a.branch_id = b.id left outer join emp_common_master c on a.department_id = c.id left outer join emp_common_master d on a.designation_id = d.id left outer join emp_common_master e on a.grade_id=e.id left outer join company_detail f on a.comp_id=f.id left outer join shift_master g on a.shift_id=g.id"
                End If
            ElseIf strDbType.ToUpper = "ACCESS" Then
                ' ACCESS branch, with the same tag list as the SQL branch, written with
                ' iif(isnull(x),...), trim, Format and clng.
                If strMasterTag.ToUpper = "EMPLOYEE NAME" Or strMasterTag.ToUpper = "FATHER NAME" Or strMasterTag.ToUpper = "MOTHER NAME" _
                    Or strMasterTag.ToUpper = "SPOUSE NAME" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "BRANCH / LOCATION" _
                    Or strMasterTag.ToUpper = "COMPANY" Or strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "GRADE" _
                        Or strMasterTag.ToUpper = "BLOOD GROUP" Or strMasterTag.ToUpper = "RELIGION" _
                        Or strMasterTag.ToUpper = "SOCIAL STATUS" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "GENDER" _
                        Or strMasterTag.ToUpper = "EMPLOYMENT TYPE" Or strMasterTag.ToUpper = "OT APPLICABLE" Or strMasterTag.ToUpper = "EMPLOYEE CODE" _
                        Or strMasterTag.ToUpper = "CARD NUMBER" Or strMasterTag.ToUpper = "DATE OF BIRTH" Or strMasterTag.ToUpper = "JOINING DATE" _
                        Or strMasterTag.ToUpper = "LEFT DATE" Or strMasterTag.ToUpper = "MARITAL STATUS" Or strMasterTag.ToUpper = "PHYSICAL STATUS" Or strMasterTag.ToUpper = "CONFIRM DATE" _
                    Or strMasterTag.ToUpper = "RESIGNED DATE" Or strMasterTag.ToUpper = "MARRIAGE DATE" Or strMasterTag.ToUpper = "RETIRED DATE" _
                    Or strMasterTag.ToUpper = "EMPLOYEE CODE" Or strMasterTag.ToUpper = "CARD NUMBER" Or strMasterTag.ToUpper = "RESIGN REASON" _
                    Or strMasterTag.ToUpper = "BANK ACCOUNT NO" Or strMasterTag.ToUpper = "BANK NAME" Or strMasterTag.ToUpper = "BANK BRANCH" _
                    Or strMasterTag.ToUpper = "IFSC CODE" Or strMasterTag.ToUpper = "PHONE NO" Or strMasterTag.ToUpper = "MOBILE NO" Or strMasterTag.ToUpper = "EXTN NO" Or strMasterTag.ToUpper = "EMERGENCY NO" Or strMasterTag.ToUpper = "EMAIL" Or strMasterTag.ToUpper = "BIRTH PLACE" _
                    Or strMasterTag.ToUpper = "EMPLOYEE GROUP" Or strMasterTag.ToUpper = "HOLIDAY GROUP" Or strMasterTag.ToUpper = "BULK_UPDATE_EMP_LIST" Or strMasterTag.ToUpper = "UPDATE_BULK_EMP" Then

                    ' Each extra column here trims the stored value as well as mapping NULL to an
                    ' empty string. The name pair is built as one fragment joined with &, starting
                    ' with a comma.
                    If strMasterTag.ToUpper = "EMPLOYEE NAME" Then
                        fld_more_trans = ",iif(isnull(a.employee_fname),'',trim(a.employee_fname)) as  [First Name]," & "iif(isnull(a.employee_lname),'',trim(a.employee_lname)) as [Last Name]"
                    ElseIf strMasterTag.ToUpper = "FATHER NAME" Then
                        fld_more_trans = ",iif(isnull(a.father_fname),'',trim(a.father_fname)) as  [Father's First Name]," & "iif(isnull(a.father_lname),'',trim(a.father_lname)) as [Father's Last Name]"
                    ElseIf strMasterTag.ToUpper = "MOTHER NAME" Then
                        fld_more_trans = ",iif(isnull(a.monther_fname) ,'',trim(a.monther_fname)) as [Mother's First Name]," & "iif(isnull(a.monther_lname) ,'',trim(a.monther_lname)) as [Mother's Last Name]"
                    ElseIf strMasterTag.ToUpper = "SPOUSE NAME" Then
                        fld_more_trans = ",iif(isnull(a.spouse_fname)  ,'',trim(a.spouse_fname)) as [Spouse's First Name]," & "iif(isnull(a.spouse_Lname)  ,'',trim(a.spouse_Lname)) as [Spouse's Last Name]"
                    ElseIf strMasterTag.ToUpper = "MARITAL STATUS" Then
                        fld_more_trans = ",iif(ISNULL(a.marital_status),'',trim(a.marital_status)) as  [Marital Status]"
                    ElseIf strMasterTag.ToUpper = "PHYSICAL STATUS" Then
                        fld_more_trans = ",iif(ISNULL(a.physical_status),'Good',trim(a.physical_status)) as [Physical Status]"
                    ElseIf strMasterTag.ToUpper = "BLOOD GROUP" Then
                        fld_more_trans = ",iif(ISNULL(a.bloodgroup),'',trim(a.bloodgroup)) as [Blood Group]"
                    ElseIf strMasterTag.ToUpper = "RELIGION" Then
                        fld_more_trans = ",iif(ISNULL(a.religion) ,'',trim(a.religion)) as [Religion]"
                    ElseIf strMasterTag.ToUpper = "SOCIAL STATUS" Then
                        fld_more_trans = ",iif(ISNULL(a.Social_Status),'',trim(a.Social_Status)) as  [Social Status]"
                    ElseIf strMasterTag.ToUpper = "NATIONALITY" Then
                        fld_more_trans = ",iif(ISNULL(a.nationality),'',trim(a.nationality)) as [Nationality]"
                    ElseIf strMasterTag.ToUpper = "OT APPLICABLE" Then
                        ' A NULL ot_alwd shows as No in this branch.
                        fld_more_trans = ",iif(ISNULL(a.ot_alwd),'No',trim(a.ot_alwd)) as [OT Applicable]"
                    ElseIf strMasterTag.ToUpper = "CONFIRM DATE" Then
                        ' Format with dd/MM/yyyy gives day/month/year text; a NULL date is not
                        ' replaced.
                        fld_more_trans = ",format(a.confirm_date,'dd/MM/yyyy') as [Confirm Date]"
                    ElseIf strMasterTag.ToUpper = "RESIGNED DATE" Then
                        fld_more_trans = ",format(a.resig_date,'dd/MM/yyyy') as  [Resign Date]"
                    ElseIf strMasterTag.ToUpper = "MARRIAGE DATE" Then
                        fld_more_trans = ",format(a.marriage_date,'dd/MM/yyyy') as [Marriage Date]"
                    ElseIf strMasterTag.ToUpper = "RETIRED DATE" Then
                        fld_more_trans = ",format(a.retire_date,'dd/MM/yyyy') as [Retire Date]"
                    ElseIf strMasterTag.ToUpper = "RESIGN REASON" Then
                        fld_more_trans = ",iif(ISNULL(a.reason_resign),'',trim(reason_resign)) as [Resign Reason]"
                    ElseIf strMasterTag.ToUpper = "BANK ACCOUNT NO" Then
                        fld_more_trans = ",iif(ISNULL(a.bank_account) ,'',trim(a.bank_account)) as [Bank Account No]"
                    ElseIf strMasterTag.ToUpper = "BANK NAME" Then
                        fld_more_trans = ",iif(ISNULL(a.bank_name) ,'',trim(a.bank_name)) as  [Bank Name]"
                    ElseIf strMasterTag.ToUpper = "BANK BRANCH" Then
                        fld_more_trans = ",iif(ISNULL(a.bank_branch_name) ,'',trim(a.bank_branch_name)) as [Bank Branch Name]"
                    ElseIf strMasterTag.ToUpper = "IFSC CODE" Then
                        fld_more_trans = ",iif(ISNULL(a.code_ifsc) ,'',trim(a.code_ifsc)) as [IFSC Code]"
                    ElseIf strMasterTag.ToUpper = "PHONE NO" Then
                        fld_more_trans = ",iif(ISNULL(a.res_phone_no)  ,'',trim(a.res_phone_no)) as [Phone No]"
                    ElseIf strMasterTag.ToUpper = "MOBILE NO" Then
                        fld_more_trans = ",iif(ISNULL(a.res_mobile_no) ,'',trim(a.res_mobile_no)) as [Mobile No]"
                    ElseIf strMasterTag.ToUpper = "EXTN NO" Then
                        fld_more_trans = ",iif(ISNULL(a.extension_no) ,'',trim(a.extension_no)) as [Extension No]"
                    ElseIf strMasterTag.ToUpper = "EMERGENCY NO" Then
                        fld_more_trans = ",iif(ISNULL(a.Emergency_No) ,'',trim(a.Emergency_No)) as [Emergency No]"
                    ElseIf strMasterTag.ToUpper = "EMAIL" Then
                        fld_more_trans = ",iif(ISNULL(a.email),'',trim(a.email)) as  [Email]"
                    ElseIf strMasterTag.ToUpper = "BIRTH PLACE" Then
                        fld_more_trans = ",iif(ISNULL(a.birth_Place),'',trim(a.birth_Place)) as [Birth Place]"
                    ElseIf strMasterTag.ToUpper = "HOLIDAY GROUP" Then
                        fld_more_trans = ",iif(ISNULL(a.holiday_group) ,'',trim(a.holiday_group)) as holiday_group"
                    Else
                        fld_more_trans = ""
                    End If
                    ' Unlike the other two branches, this query has no chk column. card_no goes
                    ' through clng, so it comes back as a number. Birth and join dates use the
                    ' named Short Date format, which follows regional settings, while Left Date
                    ' uses dd/MM/yyyy and gets no 1900 default. The department and designation
                    ' joins also require tag_type to be 'department' or 'designation'; grade
                    ' matches by id only. For Row_num, String(49,'0') + code keeps the right 49
                    ' characters, so 42 becomes 47 zeros then 42. A non-numeric code is only
                    ' trimmed.
                    SQL = "select  distinct  trim(a.employee_code) as  [Employee Code],clng(a.card_no) as  [Card No], (trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(e.name)  as [Grade], Format(a.birth_date,'Short Date')  as [Birth Date], Format(a.join_date,'Short Date') as  [Joining Date], trim(a.gender) as [Gender], iif(isnull(a.employment_type),' ',trim(a.employment_type))  as [Employment Type],a.employee_id, a.branch_id,a.department_id, Format(a.left_date,'dd/MM/yyyy')  as [Left Date],a.comp_id,a.designation_id,a.grade_id,a.shift_id,a.shift_groupid,a.category_id " & fld_more_trans & _
                   ",iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_num  From (((((employees  a  left join branch_master   b on   a.branch_id = b.id ) left join emp_common_master   c on  (a.department_id = c.id and c.tag_type = 'department' ))  left join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') )  left join emp_common_master e on a.grade_id=e.id) left  join company_detail f on a.comp_id=f.id) Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"
                ElseIf strMasterTag.ToUpper = "SHIFT GROUP" Then
                    ' SHIFT GROUP adds shift_master's name as Shift Name through one more left
                    ' join. As in the query above, each join is wrapped in parentheses, as Access
                    ' needs for several joins, and the ORDER BY repeats the Row_num expression
                    ' instead of naming the alias. Unlike the SQL branch, it keeps the code
                    ' ordering and returns the shift ids as stored.
                    SQL = "select  distinct  trim(a.employee_code) as  [Employee Code],clng(a.card_no) as  [Card No], (trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(e.name)  as [Grade], Format(a.birth_date,'Short Date')  as [Birth Date], Format(a.join_date,'Short Date') as  [Joining Date], trim(a.gender) as [Gender], iif(isnull(a.employment_type),' ',trim(a.employment_type))  as [Employment Type],a.employee_id, a.branch_id,a.department_id, Format(a.left_date,'dd/MM/yyyy')  as [Left Date],a.comp_id,a.designation_id,a.grade_id,a.shift_groupid,a.shift_id,a.category_id,iif(isnull(g.name),'',trim(g.name))  as [Shift Name],iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_num  From ((((((employees  a  left join branch_master   b on   a.branch_id = b.id ) left join emp_common_master   c on  (a.department_id = c.id and c.tag_type = 'department' ))  left join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') )  left join emp_common_master e on a.grade_id=e.id) left  join company_detail f on a.comp_id=f.id) left  join shift_master g on a.shift_id=g.id) Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"
                End If
            ElseIf strMasterTag.ToUpper = "EMPLOYEE NAME" Or strMasterTag.ToUpper = "FATHER NAME" Or strMasterTag.ToUpper = "MOTHER NAME" _
                    Or strMasterTag.ToUpper = "SPOUSE NAME" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "BRANCH / LOCATION" _
                    Or strMasterTag.ToUpper = "COMPANY" Or strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "GRADE" _
                    Or strMasterTag.ToUpper = "BLOOD GROUP" Or strMasterTag.ToUpper = "RELIGION" _
                    Or strMasterTag.ToUpper = "SOCIAL STATUS" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "GENDER" _
                    Or strMasterTag.ToUpper = "EMPLOYMENT TYPE" Or strMasterTag.ToUpper = "OT APPLICABLE" Or strMasterTag.ToUpper = "EMPLOYEE CODE" _
                    Or strMasterTag.ToUpper = "CARD NUMBER" Or strMasterTag.ToUpper = "DATE OF BIRTH" Or strMasterTag.ToUpper = "JOINING DATE" _
                        Or strMasterTag.ToUpper = "LEFT DATE" Or strMasterTag.ToUpper = "MARITAL STATUS" Or strMasterTag.ToUpper = "PHYSICAL STATUS" Or strMasterTag.ToUpper = "CONFIRM DATE" _
                    Or strMasterTag.ToUpper = "RESIGNED DATE" Or strMasterTag.ToUpper = "MARRIAGE DATE" Or strMasterTag.ToUpper = "RETIRED DATE" _
                     Or strMasterTag.ToUpper = "EMPLOYEE CODE" Or strMasterTag.ToUpper = "CARD NUMBER" Or strMasterTag.ToUpper = "RESIGN REASON" _
                    Or strMasterTag.ToUpper = "BANK ACCOUNT NO" Or strMasterTag.ToUpper = "BANK NAME" Or strMasterTag.ToUpper = "BANK BRANCH" _
                    Or strMasterTag.ToUpper = "IFSC CODE" Or strMasterTag.ToUpper = "PHONE NO" Or strMasterTag.ToUpper = "MOBILE NO" Or strMasterTag.ToUpper = "EXTN NO" Or strMasterTag.ToUpper = "EMERGENCY NO" Or strMasterTag.ToUpper = "EMAIL" Or strMasterTag.ToUpper = "BIRTH PLACE" _
                    Or strMasterTag.ToUpper = "EMPLOYEE GROUP" Or strMasterTag.ToUpper = "HOLIDAY GROUP" Or strMasterTag.ToUpper = "BULK_UPDATE_EMP_LIST" Or strMasterTag.ToUpper = "UPDATE_BULK_EMP" Then

                ' Fallback branch, reached whenever strDbType is neither SQL nor ACCESS and the
                ' tag is in the list. nvl replaces NULLs and to_char formats dates as dd/mm/yyyy.
                ' Aliases are double-quoted so they keep spaces and case; each "" in the VB
                ' literal becomes one quote in the query text.
                If strMasterTag.ToUpper = "EMPLOYEE NAME" Then
                    fld_more_trans = ",nvl(a.employee_fname,' ') as ""First Name"",nvl(a.employee_lname,' ') as ""Last Name"""
                ElseIf strMasterTag.ToUpper = "FATHER NAME" Then
                    fld_more_trans = ",nvl(a.father_fname,' ') as ""Father's First Name"",nvl(a.father_lname,' ') as ""Father's Last Name"""
                ElseIf strMasterTag.ToUpper = "MOTHER NAME" Then
                    fld_more_trans = ",nvl(a.monther_fname ,' ') as ""Mother's First Name"",nvl(a.monther_lname ,' ') as ""Mother's Last Name"""
                ElseIf strMasterTag.ToUpper = "SPOUSE NAME" Then
                    fld_more_trans = ",nvl(a.spouse_fname  ,' ') as ""Spouse's First Name"",nvl(a.spouse_Lname  ,' ') as ""Spouse's Last Name"""
                ElseIf strMasterTag.ToUpper = "MARITAL STATUS" Then
                    ' Only this branch shows a NULL marital_status as Unmarried. Names, resign
                    ' reason, bank and contact fields default to a single space here. Blood group,
                    ' religion, social status, nationality and holiday group use ''.
                    fld_more_trans = ",nvl(a.marital_status,'Unmarried') as ""Marital Status"""
                ElseIf strMasterTag.ToUpper = "PHYSICAL STATUS" Then
                    fld_more_trans = ",nvl(a.physical_status,'Good') as ""Physical Status"""
                ElseIf strMasterTag.ToUpper = "BLOOD GROUP" Then
                    fld_more_trans = ",nvl(a.bloodgroup,'') as ""Blood Group"""
                ElseIf strMasterTag.ToUpper = "RELIGION" Then
                    fld_more_trans = ",nvl(a.religion ,'') as ""Religion"""
                ElseIf strMasterTag.ToUpper = "SOCIAL STATUS" Then
                    fld_more_trans = ",nvl(a.Social_Status,'') as ""Social Status"""
                ElseIf strMasterTag.ToUpper = "NATIONALITY" Then
                    fld_more_trans = ",nvl(a.nationality,'') as ""Nationality"""
                ElseIf strMasterTag.ToUpper = "OT APPLICABLE" Then
                    ' A NULL ot_alwd shows as No, as in the ACCESS branch.
                    fld_more_trans = ",nvl(a.ot_alwd,'No') as ""OT Applicable"""
                ElseIf strMasterTag.ToUpper = "CONFIRM DATE" Then
                    fld_more_trans = ",to_char(a.confirm_date,'dd/mm/yyyy') as ""Confirm Date"""
                ElseIf strMasterTag.ToUpper = "RESIGNED DATE" Then
                    fld_more_trans = ",to_char(a.resig_date,'dd/mm/yyyy') as ""Resign Date"""
                ElseIf strMasterTag.ToUpper = "MARRIAGE DATE" Then
                    fld_more_trans = ",to_char(a.marriage_date,'dd/mm/yyyy') as ""Marriage Date"""
                ElseIf strMasterTag.ToUpper = "RETIRED DATE" Then
                    fld_more_trans = ",to_char(a.retire_date,'dd/mm/yyyy') as ""Retire Date"""
                ElseIf strMasterTag.ToUpper = "RESIGN REASON" Then
                    fld_more_trans = ",nvl(a.reason_resign,' ') as ""Resign Reason"""
                ElseIf strMasterTag.ToUpper = "BANK ACCOUNT NO" Then
                    fld_more_trans = ",nvl(a.bank_account ,' ') as ""Bank Account No"""
                ElseIf strMasterTag.ToUpper = "BANK NAME" Then
                    fld_more_trans = ",nvl(a.bank_name ,' ') as ""Bank Name"""
                ElseIf strMasterTag.ToUpper = "BANK BRANCH" Then
                    fld_more_trans = ",nvl(a.bank_branch_name ,' ') as ""Bank Branch Name"""
                ElseIf strMasterTag.ToUpper = "IFSC CODE" Then
                    fld_more_trans = ",nvl(a.code_ifsc ,' ') as ""IFSC Code"""
                ElseIf strMasterTag.ToUpper = "PHONE NO" Then
                    ' The phone, mobile and emergency captions are upper case here (PHONE NO,
                    ' MOBILE NO, EMERGENCY NO), so these column names differ in case from the
                    ' other branches.
                    fld_more_trans = ",nvl(a.res_phone_no  ,' ') as ""PHONE NO"""
                ElseIf strMasterTag.ToUpper = "MOBILE NO" Then
                    fld_more_trans = ",nvl(a.res_mobile_no ,' ') as ""MOBILE NO"""
                ElseIf strMasterTag.ToUpper = "EXTN NO" Then
                    fld_more_trans = ",nvl(a.extension_no ,' ') as ""Extension No"""
                ElseIf strMasterTag.ToUpper = "EMERGENCY NO" Then
                    fld_more_trans = ",nvl(a.Emergency_No ,' ') as ""EMERGENCY NO"""
                ElseIf strMasterTag.ToUpper = "EMAIL" Then
                    ' Email and holiday_group are the extra columns with unquoted aliases.
                    ' Standard SQL folds unquoted identifiers to upper case, so this column may
                    ' come back as EMAIL.
                    fld_more_trans = ",nvl(a.email,' ') as Email"
                ElseIf strMasterTag.ToUpper = "BIRTH PLACE" Then
                    fld_more_trans = ",nvl(a.birth_Place,' ') as ""Birth Place"""
                ElseIf strMasterTag.ToUpper = "HOLIDAY GROUP" Then
                    fld_more_trans = ",nvl(a.holiday_group ,'') as holiday_group"
                Else
                    fld_more_trans = ""
                End If
                ' INNER JOINs mean an employee without a matching branch, department, designation,
                ' grade or company row is left out, whereas the SQL and ACCESS queries keep such
                ' employees. For Row_Num, Translate maps '+' to a space and deletes '-', '.' and
                ' the digits. If only blanks remain, Trim leaves nothing and LENGTH is NULL, so
                ' the code counts as numeric and Lpad turns 42 into 47 zeros then 42. If any other
                ' character remains, the code goes to Rpad, so E12 becomes E12 followed by 46
                ' zeros.
                SQL = "SELECT DISTINCT 1 AS chk, nvl(A.employee_code,'') as ""Employee Code"",nvl(A.card_no,'') as ""Card NO"",nvl(A.employee_fname,'') ||' '|| nvl(A.employee_lname,'') as ""Employee NAME"", nvl(A.father_fname,'') ||' '|| nvl(A.father_lname,'') as ""Father NAME"", nvl(b.NAME,'') as Branch, nvl(c.NAME,'') as Department, nvl(d.NAME,'') as Designation,nvl(e.NAME,'') as Grade, to_char(a.birth_date,'dd/mm/yyyy') as ""Birth DATE"", to_char(a.join_date,'dd/mm/yyyy') as ""Joining DATE"", a.gender AS Gender, nvl(employment_type,'') as ""Employment TYPE"",nvl(A.employee_id,0) as employee_id, nvl(A.branch_id,0) as branch_id,nvl(A.department_id,0) as department_id, to_char(nvl(a.left_date,'01/01/1900'),'dd/mm/yyyy') AS ""LEFT DATE"",nvl(A.comp_id,0) as comp_id,nvl(a.designation_id,0) as designation_id,nvl(A.grade_id,0) as grade_id,A.shift_id,A.shift_groupid,A.category_id" & fld_more_trans & _
                          ",CASE WHEN LENGTH (Trim (Translate (a.Employee_Code, '+-.0123456789',' '))) IS NULL THEN Lpad(a.Employee_Code,49,'0') WHEN LENGTH (Trim (Translate (a.Employee_Code, '+-.0123456789',' ')))>=1 THEN Rpad(a.Employee_Code,49,'0') ELSE a.Employee_Code END AS Row_Num " & _
                          "FROM employees A INNER JOIN branch_master b ON A.branch_id = b.ID " & _
                          "INNER JOIN emp_common_master c ON A.department_id = c.ID " & _
                          "INNER JOIN emp_common_master d ON A.designation_id = d.ID " & _
                          "INNER JOIN emp_common_master e ON A.grade_id=e.ID " & _
                          "INNER JOIN company_detail f ON A.comp_id=f.ID order by Row_Num"
            ElseIf strMasterTag.ToUpper = "SHIFT GROUP" Then
                ' SHIFT GROUP in this dialect uses left outer joins, so unlike the query above it
                ' keeps employees without matching lookup rows. It adds Shift Name and orders by
                ' the same Row_Num expression.
                SQL = "SELECT DISTINCT 1 AS chk, nvl(A.employee_code,'') as ""Employee Code"",nvl(A.card_no,'') as ""Card NO"",nvl(A.employee_fname,'') ||' '|| nvl(A.employee_lname,'') as ""Employee NAME"", nvl(A.father_fname,'') ||' '|| nvl(A.father_lname,'') as ""Father NAME"", nvl(b.NAME,'') as Branch, nvl(c.NAME,'') as Department, nvl(d.NAME,'') as Designation,nvl(e.NAME,'') as Grade, to_char(a.birth_date,'dd/mm/yyyy') as ""Birth DATE"", to_char(a.join_date,'dd/mm/yyyy') as ""Joining DATE"", a.gender AS Gender, nvl(employment_type,'') as ""Employment TYPE"",nvl(A.employee_id,0) as employee_id, nvl(A.branch_id,0) as branch_id,nvl(A.department_id,0) as department_id, to_char(nvl(a.left_date,'01/01/1900'),'dd/mm/yyyy') AS ""LEFT DATE"",nvl(A.comp_id,0) as comp_id,nvl(a.designation_id,0) as designation_id,nvl(A.grade_id,0) as grade_id,A.shift_id,A.shift_groupid,A.category_id,nvl(g.name,'') as ""Shift Name"",CASE WHEN LENGTH (Trim (Translate (a.Employee_Code, '+-.0123456789',' '))) IS NULL THEN Lpad(a.Employee_Code,49,'0') WHEN LENGTH (Trim (Translate (a.Employee_Code, '+-.0123456789',' ')))>=1 THEN Rpad(a.Employee_Code,49,'0') ELSE a.Employee_Code END AS Row_Num from employees a left outer join branch_master b on a.branch_id = b.id left outer join emp_common_master c on a.department_id = c.id left outer join emp_common_master d on a.designation_id = d.id left outer join emp_common_master e on a.grade_id=e.id left outer join company_detail f on a.comp_id=f.id left outer join shift_master g on a.shift_id=g.id order by Row_Num"
            End If

            ' Called only after SQL has been set, with the same strDbType that chose the query
            ' text.
            InitializeCommand(strDbType)

            ' Rows are loaded into dsFldInfo under the table name Master_info.
            FillDataSet(dsFldInfo, "Master_info", strDbType)
            Return dsFldInfo
        Catch Ex As Exception
            ' Callers get a new plain Exception carrying the caught message and the caught
            ' exception's own InnerException. The caught exception itself is not attached, so its
            ' type and stack trace do not reach them.
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function

#End Region

End Class
