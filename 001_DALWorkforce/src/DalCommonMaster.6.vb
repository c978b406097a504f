Imports System.Data.OleDb
Imports System.Data
Imports Oracle.DataAccess.Client
Partial Public Class DalCommonMaster
    Inherits DALBase

    ''' <summary>
    ''' this function used to update master data according to master type by sp
    ''' </summary>
    Function UpdateMaster(ByVal Master As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean
        ' This saves one record of the kind named by the strMasterTag member, not by a parameter,
        ' so the caller must set strMasterTag first. Values come only from the first row of the
        ' "Master_info" table in the given DataSet. The column names read below must exist in that
        ' row. For SQL Server each branch keeps the same order: set the SQL text, call
        ' InitializeCommand, then add the parameters. The shared call at the end then runs the
        ' command.
        Try
            ' Only a value that reads "SQL" after trimming and ignoring case takes the SQL Server
            ' branches. The default argument is "SQL", so callers that omit strDbType land here.
            If strDbType.Trim.ToUpper = "SQL" Then
                ' The tag comparisons upper-case strMasterTag, so the tag is matched without
                ' regard to case. Each tag selects exactly one table or procedure and one fixed
                ' column list.
                If strMasterTag.ToUpper = "EMPMST" Then
                    ' The arguments in this exec text are positional. Their order must follow the
                    ' procedure's own parameter order, because the names only bind each slot to a
                    ' value added below. Adding, removing or reordering a name here without
                    ' matching the procedure shifts every later value into the wrong column.
                    SQL = "exec [SP_Update_Employees] @employee_id,@employee_code,@employee_fname,@employee_lname,@gender,@comp_id,@branch_id,@department_id,@designation_id,@grade_id,@category_id,@birth_date,@join_date,@confirm_date,@resig_date,@left_date,@retire_date,@birth_Place,@card_no,@EmployeeRFIDNumber,@employment_type,@EmployeeDevicePassword,@EmployeeDeviceGroup,@father_fname,@father_lname,@monther_fname,@monther_lname,@res_address1,@res_address2,@res_country_id,@res_state_id,@res_city_id,@res_pincode,@per_address1,@per_address2,@per_country_id,@per_state_id,@per_city_id,@per_pincode,@res_phone_no,@res_mobile_no,@email,@bloodgroup,@physical_status,@extension_no,@login_name,@login_password,@holiday_group,@leave_group,@paygroup_id,@shift_groupid,@ot_alwd,@shift_roasterid,@marital_status,@nationality,@religion,@Social_Status,@machine_no,@bank_account,@bank_name,@bank_branch_name,@code_ifsc,@reason_resign,@Marriage_Date,@Emergency_No,@spouse_fname,@spouse_Lname,@passport_no,@passport_valid_dt,@drive_licence_no,@drive_licence_date,@drive_badge_Number,@drive_badge_exp_date,@Election_card_number,@Emp_Height_cms,@Emp_identy_mark,@Emp_DoctorName,@Emp_lwf_number,@Total_child,@Total_child_studying,@shift_id,@dev_admin,@is_active,@allowed_location,@mode_of_payment,@autoshift_alwd,@Compoff_alwd,@probation_month,@pan_no,@left_reason,@card_no_prev,@bank_id,@pt_alwd,@pt_id,@aadhar_no"
                    ' strDbType is passed exactly as the caller gave it. The test above trimmed it
                    ' only for the comparison, so a value such as " sql " reaches
                    ' InitializeCommand with its surrounding spaces still in place. Every branch
                    ' below makes this same call with the same argument.
                    InitializeCommand(strDbType)
                    ' Only Rows(0) is read, so any further rows in Master_info are ignored. An
                    ' empty table fails here with "no row at position 0". A missing Master_info
                    ' table gives a null reference, and a missing column raises an
                    ' ArgumentException. Each of these is rewrapped by the Catch below.
                    AddParameter("@employee_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                    ' The name and code fields from here are bound as NVarChar, so Unicode text
                    ' passes as written. For every field in this branch except @Compoff_alwd, the
                    ' placeholder in the exec text, the parameter name and the Master_info column
                    ' share one spelling. Renaming one of the three without the others breaks
                    ' either the lookup or the call.
                    AddParameter("@employee_code", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("employee_code"))
                    ' @employee_fname comes before @employee_lname in the exec text, and that
                    ' order carries through to the procedure call. Each parameter still binds by
                    ' its name, so the order of the AddParameter lines does not matter.
                    AddParameter("@employee_fname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("employee_fname"))
                    AddParameter("@employee_lname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("employee_lname"))
                    ' gender is free text of size 10 taken straight from the row. No code or
                    ' mapping is applied here.
                    AddParameter("@gender", SqlDbType.NVarChar, 10, Master.Tables("Master_info").Rows(0).Item("gender"))
                    ' comp_id, branch_id, department_id, designation_id, grade_id and category_id
                    ' are all bound as Int. The row must hold numeric ids for them, not display
                    ' names. A DBNull in any of these columns reaches AddParameter exactly as the
                    ' row returns it.
                    AddParameter("@comp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("comp_id"))
                    AddParameter("@branch_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("branch_id"))
                    AddParameter("@department_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("department_id"))
                    AddParameter("@designation_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("designation_id"))
                    AddParameter("@grade_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("grade_id"))
                    AddParameter("@category_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("category_id"))
                    ' Six life-cycle dates follow, each bound as DateTime: birth, join,
                    ' confirmation, resignation, left and retirement. Their order here mirrors the
                    ' exec text. None of them is checked against the others, so the row's values
                    ' are stored as given.
                    AddParameter("@birth_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("birth_date"))
                    AddParameter("@join_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("join_date"))
                    AddParameter("@confirm_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("confirm_date"))
                    AddParameter("@resig_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("resig_date"))
                    AddParameter("@left_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("left_date"))
                    AddParameter("@retire_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("retire_date"))
                    ' birth_Place keeps its mixed case in the exec text, the parameter and the
                    ' column read. DataRow lookup by column name ignores case, so the column could
                    ' be spelled differently in Master_info. The parameter name must still appear
                    ' in the exec text.
                    AddParameter("@birth_Place", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("birth_Place"))

                    ' card_no and card_no_prev, which is bound near the end of this branch, are
                    ' separate columns in the row and separate slots in the exec text. Both must
                    ' exist in Master_info, even when they hold the same value.
                    AddParameter("@card_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("card_no"))
                    ' The RFID number and the device group are sized 100, twice the 50 used for
                    ' card_no and the device password. All four are text, so leading zeros in a
                    ' card number are kept.
                    AddParameter("@EmployeeRFIDNumber", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("EmployeeRFIDNumber"))
                    AddParameter("@employment_type", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("employment_type"))
                    ' The device password is passed exactly as the row holds it. This method
                    ' applies no transformation.
                    AddParameter("@EmployeeDevicePassword", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("EmployeeDevicePassword"))
                    AddParameter("@EmployeeDeviceGroup", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("EmployeeDeviceGroup"))
                    ' The mother's name fields are spelled "monther" in the exec text, the
                    ' parameter names and the row columns alike. All three spellings must stay in
                    ' step for the lookup and the call to work.
                    AddParameter("@father_fname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("father_fname"))
                    AddParameter("@father_lname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("father_lname"))
                    AddParameter("@monther_fname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("monther_fname"))
                    AddParameter("@monther_lname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("monther_lname"))
                    ' The residential block is res_address1, res_address2, the country, state and
                    ' city ids, and res_pincode. The permanent block below repeats the same shape
                    ' with the per_ prefix. When copying a line from one block to the other, all
                    ' three name spellings on that line must be changed.
                    AddParameter("@res_address1", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("res_address1"))
                    AddParameter("@res_address2", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("res_address2"))
                    ' The residential country, state and city are ids bound as Int. The company
                    ' record further down stores the same kind of location as names.
                    AddParameter("@res_country_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("res_country_id"))
                    AddParameter("@res_state_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("res_state_id"))
                    AddParameter("@res_city_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("res_city_id"))
                    ' Pin codes are sent as VarChar text, not numbers, so leading zeros are kept.
                    AddParameter("@res_pincode", SqlDbType.VarChar, 20, Master.Tables("Master_info").Rows(0).Item("res_pincode"))
                    ' The permanent address repeats the residential field sizes: 100 for each
                    ' address line and 20 for the pin code.
                    AddParameter("@per_address1", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("per_address1"))
                    AddParameter("@per_address2", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("per_address2"))
                    AddParameter("@per_country_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("per_country_id"))
                    AddParameter("@per_state_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("per_state_id"))
                    AddParameter("@per_city_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("per_city_id"))
                    AddParameter("@per_pincode", SqlDbType.VarChar, 20, Master.Tables("Master_info").Rows(0).Item("per_pincode"))
                    ' Phone and mobile numbers are kept as text, so leading zeros and symbols
                    ' survive.
                    AddParameter("@res_phone_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("res_phone_no"))
                    AddParameter("@res_mobile_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("res_mobile_no"))
                    ' email is sized 100 here, while the nominee and bank contact email fields
                    ' further down are sized 50.
                    AddParameter("@email", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("email"))
                    ' bloodgroup, nationality, religion and Social_Status are bound as Int. The
                    ' row must carry numeric ids for them, not labels.
                    AddParameter("@bloodgroup", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("bloodgroup"))
                    ' physical_status and marital_status are free text of size 30, unlike the
                    ' id-based lookups around them.
                    AddParameter("@physical_status", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("physical_status"))
                    AddParameter("@extension_no", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("extension_no"))
                    ' The login name and password are sent as the row holds them. This method
                    ' neither checks nor alters either value.
                    AddParameter("@login_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("login_name"))
                    AddParameter("@login_password", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("login_password"))
                    ' holiday_group, leave_group, paygroup_id and shift_groupid are Int links to
                    ' group records. shift_roasterid, a few lines down, is spelled with "roaster"
                    ' in all three places.
                    AddParameter("@holiday_group", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("holiday_group"))
                    AddParameter("@leave_group", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("leave_group"))
                    AddParameter("@paygroup_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("paygroup_id"))
                    AddParameter("@shift_groupid", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("shift_groupid"))
                    ' ot_alwd, autoshift_alwd, pt_alwd and the constant @Compoff_alwd are NVarChar
                    ' of size 3. That size fits word flags such as the literal "No" used below, so
                    ' these flags travel as words rather than as bits.
                    AddParameter("@ot_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("ot_alwd"))
                    AddParameter("@shift_roasterid", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("shift_roasterid"))
                    AddParameter("@marital_status", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("marital_status"))
                    AddParameter("@nationality", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("nationality"))
                    AddParameter("@religion", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("religion"))
                    AddParameter("@Social_Status", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("Social_Status"))
                    ' machine_no is text, so a value with leading zeros or letters keeps its exact
                    ' form.
                    AddParameter("@machine_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("machine_no"))
                    ' bank_account and bank_name are bound as they stand. Unlike bank_branch_name
                    ' just below, they are not trimmed, so surrounding spaces in the row reach the
                    ' procedure.
                    AddParameter("@bank_account", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("bank_account"))
                    AddParameter("@bank_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("bank_name"))
                    ' ToString turns a DBNull into an empty string, and Trim drops surrounding
                    ' spaces. This column therefore always receives a string and never NULL,
                    ' unlike the other fields here.
                    AddParameter("@bank_branch_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("bank_branch_name").ToString.Trim)
                    ' code_ifsc is sized 30 here. The bank record's ifsc_code further down is
                    ' sized 20.
                    AddParameter("@code_ifsc", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("code_ifsc"))
                    ' reason_resign is sized 100, while left_reason near the end of this branch is
                    ' sized 50. They are distinct columns and distinct exec slots.
                    AddParameter("@reason_resign", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("reason_resign"))
                    ' Marriage_Date is a DateTime like the other dates, and DBNull in the row
                    ' passes through unchanged.
                    AddParameter("@Marriage_Date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("Marriage_Date"))
                    AddParameter("@Emergency_No", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("Emergency_No"))
                    AddParameter("@spouse_fname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("spouse_fname"))
                    AddParameter("@spouse_Lname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("spouse_Lname"))
                    ' The passport, driving licence, badge and election card numbers are text.
                    ' Each document that has a date pairs its number with its own DateTime field.
                    AddParameter("@passport_no", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("passport_no"))
                    ' passport_valid_dt, drive_licence_date and drive_badge_exp_date are the three
                    ' document dates in this block, each bound as DateTime.
                    AddParameter("@passport_valid_dt", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("passport_valid_dt"))
                    AddParameter("@drive_licence_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("drive_licence_no"))
                    AddParameter("@drive_licence_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("drive_licence_date"))
                    AddParameter("@drive_badge_Number", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("drive_badge_Number"))
                    AddParameter("@drive_badge_exp_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("drive_badge_exp_date"))
                    AddParameter("@Election_card_number", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("Election_card_number"))
                    ' Height is sent as a decimal value in centimetres, as the column name
                    ' Emp_Height_cms states.
                    AddParameter("@Emp_Height_cms", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("Emp_Height_cms"))
                    ' Identity mark, doctor name and the lwf number are short text fields of size
                    ' 50 or 30, taken as the row holds them.
                    AddParameter("@Emp_identy_mark", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("Emp_identy_mark"))
                    AddParameter("@Emp_DoctorName", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("Emp_DoctorName"))
                    AddParameter("@Emp_lwf_number", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("Emp_lwf_number"))
                    ' Total_child and Total_child_studying are separate Int counts. Nothing here
                    ' checks that the second does not exceed the first, so a row with 2 and 3 is
                    ' sent as 2 and 3.
                    AddParameter("@Total_child", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("Total_child"))
                    AddParameter("@Total_child_studying", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("Total_child_studying"))
                    ' shift_id is an Int, separate from shift_groupid and shift_roasterid above.
                    ' All three are sent and stored independently.
                    AddParameter("@shift_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("shift_id"))
                    ' dev_admin is text of size 10 rather than a bit.
                    AddParameter("@dev_admin", SqlDbType.NVarChar, 10, Master.Tables("Master_info").Rows(0).Item("dev_admin"))
                    ' is_active is bound as Int in this branch. The payroll masters further down
                    ' bind their is_active as Bit.
                    AddParameter("@is_active", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("is_active"))
                    ' allowed_location is VarChar rather than NVarChar, and at 300 it has the
                    ' largest size in this branch.
                    AddParameter("@allowed_location", SqlDbType.VarChar, 300, Master.Tables("Master_info").Rows(0).Item("allowed_location"))
                    ' mode_of_payment is text of size 20 here. The allowance branch binds a column
                    ' of the same name with size 100.
                    AddParameter("@mode_of_payment", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("mode_of_payment"))
                    AddParameter("@autoshift_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("autoshift_alwd"))
                    ' Compoff_alwd is always sent as "No", whatever the row holds, so Master_info
                    ' needs no column of that name.
                    AddParameter("@Compoff_alwd", SqlDbType.NVarChar, 3, "No")
                    ' probation_month is an Int count taken from the row as given.
                    AddParameter("@probation_month", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("probation_month"))
                    ' pan_no is sized 30 here, while the company record binds its pan_no with size
                    ' 50.
                    AddParameter("@pan_no", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("pan_no"))
                    AddParameter("@left_reason", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("left_reason"))
                    ' card_no_prev is read from its own column, so the row must carry it even for
                    ' an employee whose card never changed.
                    AddParameter("@card_no_prev", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("card_no_prev"))
                    ' bank_id is sent as an Int id alongside the free-text bank_name and
                    ' bank_branch_name. The row must carry both the id and the names.
                    AddParameter("@bank_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("bank_id"))
                    AddParameter("@pt_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("pt_alwd"))
                    ' pt_id is an Int link that sits beside the word flag pt_alwd. Both are sent
                    ' on every save.
                    AddParameter("@pt_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("pt_id"))
                    ' @aadhar_no is the last placeholder in the exec text and the last parameter
                    ' added. An argument appended to the exec text needs a matching AddParameter,
                    ' or its placeholder has no value.
                    AddParameter("@aadhar_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("aadhar_no"))
                ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "ROLE" Or strMasterTag.ToUpper = "REPORTGROUPMASTER" Or strMasterTag.ToUpper = "LOANTYPE" Or strMasterTag.ToUpper = "RELATIONSHIP" Then
                    ' Fourteen tags share emp_common_master and only @id picks the row, so the tag
                    ' itself is not part of the match. Every one of these tags writes all six
                    ' columns. The row must therefore carry without_pay, is_maternity and
                    ' leave_tag_id even for kinds such as DEPARTMENT or ROLE.
                    SQL = "Update emp_common_master Set name=@name,remarks=@remarks, disp_name=@disp_name,without_pay=@without_pay,is_maternity=@is_maternity,leave_tag_id=@leave_tag_id where id=@id"
                    ' From this branch on, the branches differ only in their SQL text and
                    ' parameter list. The same InitializeCommand call with the same argument is
                    ' used throughout.
                    InitializeCommand(strDbType)
                    ' @id is the only filter in the WHERE clause. If no emp_common_master row has
                    ' this id, the UPDATE changes nothing and raises no error of its own.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    ' name and disp_name are both sized 100 here. The SHIFTGROUP branch below
                    ' writes disp_name to the same table with size 20.
                    AddParameter("@name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("name"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                    AddParameter("@disp_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("disp_name"))
                    ' without_pay and is_maternity are NVarChar of size 3, which holds word flags,
                    ' and both are always written.
                    AddParameter("@without_pay", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("without_pay"))
                    AddParameter("@is_maternity", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("is_maternity"))
                    ' leave_tag_id is an Int. The row must supply a number or DBNull even when the
                    ' tag has nothing to do with leave.
                    AddParameter("@leave_tag_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("leave_tag_id"))
                ElseIf strMasterTag.ToUpper = "BRANCH" Then
                    ' The branch record also carries its own PF and ESIC registration fields,
                    ' which mirror the ones on the company record.
                    SQL = "update branch_master set name=@name,addressL1=@addressL1,addressL2=@addressL2,country_id=@country_id,state_id=@state_id,city_id=@city_id,pin_code=@pin_code,branch_phoneno=@branch_phoneno,branch_mobileno=@branch_mobileno,branch_email=@branch_email, remarks=@remarks,auto_series=@auto_series,prefix=@prefix,suffix=@suffix,start_no=@start_no,numeric_width=@numeric_width,pad_char=@pad_char,pf_alwd=@pf_alwd,pf_no=@pf_no,pf_startfrom=@pf_startfrom,pf_office=@pf_office,esic_alwd=@esic_alwd,esic_no=@esic_no,esic_startfrom=@esic_startfrom,esic_office=@esic_office  where id=@id "
                    InitializeCommand(strDbType)
                    ' The branch row is chosen by @id alone.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("name"))
                    ' Address lines are 100 each. Country, state and city are Int ids here, while
                    ' the company record holds them as names.
                    AddParameter("@addressL1", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("addressL1"))
                    AddParameter("@addressL2", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("addressL2"))
                    AddParameter("@country_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("country_id"))
                    AddParameter("@state_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("state_id"))
                    AddParameter("@city_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("city_id"))
                    ' pin_code is NVarChar 20 here, whereas the employee pin codes above are
                    ' VarChar 20.
                    AddParameter("@pin_code", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("pin_code"))
                    ' Phone and mobile are text of 50 and the email is 100, the same sizes the
                    ' employee branch uses.
                    AddParameter("@branch_phoneno", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("branch_phoneno"))
                    AddParameter("@branch_mobileno", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("branch_mobileno"))
                    AddParameter("@branch_email", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("branch_email"))
                    ' remarks is sized 200, the common size for remarks in most branches of this
                    ' method.
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                    ' auto_series, prefix, suffix, start_no, numeric_width and pad_char are saved
                    ' together. pad_char holds a single character.
                    AddParameter("@auto_series", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("auto_series"))
                    ' prefix and suffix are each text of size 10. This method only stores them and
                    ' builds no series value itself.
                    AddParameter("@prefix", SqlDbType.NVarChar, 10, Master.Tables("Master_info").Rows(0).Item("prefix"))
                    AddParameter("@suffix", SqlDbType.NVarChar, 10, Master.Tables("Master_info").Rows(0).Item("suffix"))
                    ' start_no and numeric_width are Ints, and pad_char is bound just below.
                    AddParameter("@start_no", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("start_no"))
                    AddParameter("@numeric_width", SqlDbType.Int, 16, Master.Tables("Master_info").Rows(0).Item("numeric_width"))
                    AddParameter("@pad_char", SqlDbType.NVarChar, 1, Master.Tables("Master_info").Rows(0).Item("pad_char"))
                    ' The PF and ESIC fields here use the same names, types and sizes as in the
                    ' COMPMST branch. A row shaped for one therefore supplies the same eight
                    ' values for the other.
                    AddParameter("@pf_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("pf_alwd"))
                    AddParameter("@pf_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("pf_no"))
                    ' pf_startfrom and esic_startfrom are DateTime values taken from the row.
                    AddParameter("@pf_startfrom", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("pf_startfrom"))
                    AddParameter("@pf_office", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("pf_office"))
                    ' esic_alwd, like pf_alwd, is a word flag of size 3.
                    AddParameter("@esic_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("esic_alwd"))
                    AddParameter("@esic_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("esic_no"))
                    AddParameter("@esic_startfrom", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("esic_startfrom"))
                    AddParameter("@esic_office", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("esic_office"))
                ElseIf strMasterTag.ToUpper = "COUNTRY" Or strMasterTag.ToUpper = "STATE" Or strMasterTag.ToUpper = "CITY" Then
                    ' Countries, states and cities share one table. Each row's kind is held in
                    ' tag_type, and parent_id links a row to the one above it. Any of the three
                    ' tags runs this same text.
                    SQL = "update country_state_city set name=@name,parent_id=@parent_id,tag_type=@tag_type,remarks=@remarks,pin_code=@pin_code,std_code=@std_code  where id=@id"
                    InitializeCommand(strDbType)
                    ' The country, state or city row is chosen by @id alone.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("name"))
                    ' parent_id and tag_type come from the row, not from strMasterTag. The tag
                    ' only chooses this branch. A row saved under the CITY tag is stored with
                    ' whatever tag_type it carries.
                    AddParameter("@parent_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("parent_id"))
                    AddParameter("@tag_type", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("tag_type"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                    ' pin_code and std_code are written for all three kinds, so the row must carry
                    ' both even when saving a country.
                    AddParameter("@pin_code", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("pin_code"))
                    AddParameter("@std_code", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("std_code"))
                ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                    ' Thirteen columns are rewritten in one statement. shift_minute and
                    ' expected_minute come from the row and are not derived from the start and end
                    ' times here. A 09:00 to 17:30 shift with a 30-minute break could carry 510
                    ' and 480, and whatever the row holds is stored.
                    SQL = "update shift_master set name=@name,disp_name=@disp_name,shift_start=@shift_start,shift_end=@shift_end,shift_minute=@shift_minute,expected_minute=@expected_minute,totalbreak_no=@totalbreak_no,apply_month=@apply_month,shift_status=@shift_status,halfday_end=@halfday_end,halfday_minwork=@halfday_minwork,grace_before=@grace_before,grace_after=@grace_after where id=@id"
                    InitializeCommand(strDbType)
                    ' The shift is chosen by @id alone.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    ' name is sized 50 and disp_name 20, shorter than the 100 used for disp_name
                    ' in the common master branch.
                    AddParameter("@name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("name"))
                    AddParameter("@disp_name", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("disp_name"))
                    ' The shift start, end and half-day end are sent as full DateTime values, not
                    ' as plain times.
                    AddParameter("@shift_start", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("shift_start"))
                    AddParameter("@shift_end", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("shift_end"))
                    ' shift_minute and expected_minute are plain Ints.
                    AddParameter("@shift_minute", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("shift_minute"))
                    AddParameter("@expected_minute", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("expected_minute"))
                    ' totalbreak_no is an Int count. This method writes no break rows, only this
                    ' number.
                    AddParameter("@totalbreak_no", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("totalbreak_no"))
                    ' apply_month is a full DateTime even though it names a month.
                    AddParameter("@apply_month", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("apply_month"))
                    ' shift_status is a single fixed-length character.
                    AddParameter("@shift_status", SqlDbType.Char, 1, Master.Tables("Master_info").Rows(0).Item("shift_status"))
                    AddParameter("@halfday_end", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("halfday_end"))
                    ' halfday_minwork is an Int that pairs with halfday_end above.
                    AddParameter("@halfday_minwork", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("halfday_minwork"))
                    ' grace_before and grace_after are Ints written exactly as the row holds them.
                    AddParameter("@grace_before", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("grace_before"))
                    AddParameter("@grace_after", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("grace_after"))
                ElseIf strMasterTag.ToUpper = "SHIFTGROUP" Then
                    ' Shift groups live in emp_common_master too, but only name and disp_name are
                    ' written. The leave-related columns set by the shared branch above are left
                    ' as they are for these rows.
                    SQL = "Update emp_common_master Set name=@name,disp_name=@disp_name where id=@id"
                    InitializeCommand(strDbType)
                    ' No tag or type column is checked. The id alone decides which
                    ' emp_common_master row is renamed, whatever kind that row was created as.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("name"))
                    ' disp_name is sized 20 here but 100 when the shared common-master branch
                    ' writes the same column.
                    AddParameter("@disp_name", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("disp_name"))
                ElseIf strMasterTag.ToUpper = "EMP_Q" Then
                    ' Qualification rows are keyed by sno. No employee id is written or matched
                    ' here.
                    SQL = "update qualification set class_id=@class_id,college_name=@college_name,marks_obtained=@marks_obtained,grade_obtained=@grade_obtained,passing_year=@passing_year where sno=@sno "
                    InitializeCommand(strDbType)
                    ' sno is the only filter, so the row must carry the sno of the qualification
                    ' line being edited.
                    AddParameter("@sno", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("sno"))
                    ' class_id is an Int link, and college_name is text of 100.
                    AddParameter("@class_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("class_id"))
                    AddParameter("@college_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("college_name"))
                    ' marks_obtained is bound as Int, so the row should hold whole marks.
                    AddParameter("@marks_obtained", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("marks_obtained"))
                    AddParameter("@grade_obtained", SqlDbType.NVarChar, 10, Master.Tables("Master_info").Rows(0).Item("grade_obtained"))
                    ' passing_year is text of size 20, not a number or a date.
                    AddParameter("@passing_year", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("passing_year"))

                ElseIf strMasterTag.ToUpper = "EMP_E" Then
                    ' Experience rows are keyed by sno in the same way as qualifications.
                    SQL = "update experience set previous_company=@previous_company, designation= @designation, total_exp=@total_exp, annual_salary=@annual_salary, reason_resign=@reason_resign where sno=@sno "
                    InitializeCommand(strDbType)
                    ' sno alone chooses the experience line.
                    AddParameter("@sno", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("sno"))
                    AddParameter("@previous_company", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("previous_company"))
                    AddParameter("@designation", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("designation"))
                    ' total_exp is Decimal, so a fractional value such as 3.5 can be carried.
                    ' annual_salary below is Int.
                    AddParameter("@total_exp", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("total_exp"))
                    AddParameter("@annual_salary", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("annual_salary"))
                    ' reason_resign here belongs to the experience table. It is unrelated to the
                    ' employee record's own reason_resign.
                    AddParameter("@reason_resign", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("reason_resign"))


                ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then
                    ' Roster headers are found by id. The pattern fields on_days and days_status
                    ' are written as text.
                    SQL = "update  roster_master set name=@name,category_id=@category_id,shift_grp_id=@shift_grp_id,pattern_type=@pattern_type,start_date=@start_date,end_date=@end_date,on_days=@on_days,days_status=@days_status  where id=@id"
                    InitializeCommand(strDbType)
                    ' The roster header is chosen by @id alone.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("name"))
                    ' category_id and shift_grp_id are Int links written as given.
                    AddParameter("@category_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("category_id"))
                    AddParameter("@shift_grp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("shift_grp_id"))
                    ' pattern_type is text of size 40, taken from the row unchanged.
                    AddParameter("@pattern_type", SqlDbType.NVarChar, 40, Master.Tables("Master_info").Rows(0).Item("pattern_type"))
                    ' start_date and end_date are DateTime values. Nothing here checks that
                    ' start_date falls before end_date.
                    AddParameter("@start_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("start_date"))
                    AddParameter("@end_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("end_date"))
                    ' on_days is sized 20 and days_status 100. Both are free text.
                    AddParameter("@on_days", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("on_days"))
                    AddParameter("@days_status", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("days_status"))
                ElseIf strMasterTag.ToUpper = "ROSTERDETAILS" Then
                ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then
                    ' Holidays are found by id, and the holiday's date is written to the column
                    ' named date.
                    SQL = "update holiday_master set name=@name,date=@date,category=@category,remarks=@remarks where id=@id "
                    InitializeCommand(strDbType)
                    ' The holiday row is chosen by @id alone.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("name"))
                    ' The holiday's date is a full DateTime, so any time part in the row is sent
                    ' as well.
                    AddParameter("@date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("date"))
                    ' category is text of size 30, and remarks uses the common 200.
                    AddParameter("@category", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("category"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                ElseIf strMasterTag.ToUpper = "COMPMST" Then
                    ' The company record stores country, state and city as names (country_nm,
                    ' state_nm, city_nm). Branch and bank records store them as ids.
                    SQL = "update company_Detail set code=@code,company_nm=@company_nm,addressL1=@addressL1,addressL2=@addressL2,country_nm=@country_nm,state_nm=@state_nm,city_nm=@city_nm,pin_code=@pin_code,phone_no=@phone_no,email_id=@email_id,website=@website,tin_no=@tin_no,pan_no=@pan_no,comp_tag=@comp_tag,user_id=@user_id,pf_alwd=@pf_alwd,pf_no=@pf_no,pf_startfrom=@pf_startfrom,pf_office=@pf_office,esic_alwd=@esic_alwd,esic_no=@esic_no,esic_startfrom=@esic_startfrom,esic_office=@esic_office,emplr_name=@emplr_name,emplr_desig=@emplr_desig,emplr_addrs=@emplr_addrs where id=@id"
                    InitializeCommand(strDbType)
                    ' The company row is chosen by @id alone.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    ' code is sized 15 and company_nm 50, both text.
                    AddParameter("@code", SqlDbType.NVarChar, 15, Master.Tables("Master_info").Rows(0).Item("code"))
                    AddParameter("@company_nm", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("company_nm"))
                    AddParameter("@addressL1", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("addressL1"))
                    AddParameter("@addressL2", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("addressL2"))
                    ' country_nm is sized 100, while state_nm and city_nm are 50 each.
                    AddParameter("@country_nm", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("country_nm"))
                    AddParameter("@state_nm", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("state_nm"))
                    AddParameter("@city_nm", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("city_nm"))
                    AddParameter("@pin_code", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("pin_code"))
                    ' phone_no is sized 50 and email_id 100, the same sizes as the branch fields.
                    AddParameter("@phone_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("phone_no"))
                    AddParameter("@email_id", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("email_id"))
                    AddParameter("@website", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("website"))
                    ' tin_no and pan_no are both text of size 50.
                    AddParameter("@tin_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("tin_no"))
                    AddParameter("@pan_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("pan_no"))
                    ' comp_tag is text of size 3, and user_id just below is an Int.
                    AddParameter("@comp_tag", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("comp_tag"))
                    AddParameter("@user_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("user_id"))
                    ' This PF and ESIC block has the same shape as the branch record's block.
                    AddParameter("@pf_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("pf_alwd"))
                    AddParameter("@pf_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("pf_no"))
                    AddParameter("@pf_startfrom", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("pf_startfrom"))
                    AddParameter("@pf_office", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("pf_office"))
                    AddParameter("@esic_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("esic_alwd"))
                    AddParameter("@esic_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("esic_no"))
                    AddParameter("@esic_startfrom", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("esic_startfrom"))
                    AddParameter("@esic_office", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("esic_office"))
                    ' emplr_name and emplr_desig are sized 50, and emplr_addrs is 200.
                    AddParameter("@emplr_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("emplr_name"))
                    AddParameter("@emplr_desig", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("emplr_desig"))
                    AddParameter("@emplr_addrs", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("emplr_addrs"))
                ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                    ' Both statements go out in one text. The first rewrites the leave entry. The
                    ' second corrects the balance by adding back what the entry held before the
                    ' edit and then removing the new amount. For example, a balance of 10 with
                    ' pre_taken 2 and taken 3 becomes 10 + 2 - 3 = 9. Both statements use the same
                    ' @employee_id, @leave_id and @leave_group, so the balance row touched is the
                    ' one for the values being saved.
                    SQL = "update emp_leave_entry set employee_id=@employee_id,leave_group=@leave_group,leave_id=@leave_id,leave_from=@leave_from,leave_till=@leave_till,leave_status=@leave_status,taken=@taken,is_approved=@is_approved, approval_id=@approval_id,reason=@reason,remarks=@remarks,start_time=@start_time,end_time=@end_time,Tran_id=@Tran_id,backup_emp=@backup_emp where id=@id " & _
                          " update emp_leave set balance=((balance + @pre_taken) - @taken) where employee_id=@employee_id and leave_id=@leave_id and leave_group=@leave_group"
                    ' The two statements go to InitializeCommand as one SQL string and share one
                    ' parameter list. Each parameter below therefore serves both statements
                    ' wherever its name appears.
                    InitializeCommand(strDbType)
                    ' @id picks the leave entry. The employee, group and leave id that follow also
                    ' pick the balance row in the second statement.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    ' employee_id, leave_group and leave_id appear in the entry's SET list and
                    ' also in the balance WHERE clause. One value each serves both statements.
                    AddParameter("@employee_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                    AddParameter("@leave_group", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("leave_group"))
                    AddParameter("@leave_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("leave_id"))
                    ' leave_from and leave_till are DateTime values, and start_time and end_time
                    ' further down are also DateTime.
                    AddParameter("@leave_from", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("leave_from"))
                    AddParameter("@leave_till", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("leave_till"))
                    ' leave_status is text of size 20, and is_approved below is a word flag of
                    ' size 3.
                    AddParameter("@leave_status", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("leave_status"))
                    ' taken is Decimal, so half days such as 0.5 can be carried. The same value
                    ' becomes the entry's new taken and the amount removed from the balance.
                    AddParameter("@taken", SqlDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("taken"))
                    AddParameter("@is_approved", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("is_approved"))
                    ' approval_id is an Int written to the entry only.
                    AddParameter("@approval_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("approval_id"))
                    AddParameter("@reason", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("reason"))
                    ' reason and remarks are both sized 100 in this branch.
                    AddParameter("@remarks", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("remarks"))
                    ' pre_taken is the amount added back to the balance before the new taken value
                    ' is removed in the second statement.
                    AddParameter("@pre_taken", SqlDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("pre_taken"))
                    ' start_time and end_time are full DateTime values written to the entry.
                    AddParameter("@start_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("start_time"))
                    AddParameter("@end_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("end_time"))
                    ' Tran_id is an Int written to the entry only.
                    AddParameter("@Tran_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("Tran_id"))
                    ' The parameter is @backup_emp, but its value is read from the column
                    ' "backupemp_Id". The row must use that column name.
                    AddParameter("@backup_emp", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("backupemp_Id"))
                ElseIf strMasterTag.ToUpper = "UPDATE_EMP_LEAVE" Then
                    ' This only adds pre_taken back and subtracts nothing. For example, a balance
                    ' of 5 with pre_taken 2 becomes 7. The match uses employee and leave id only,
                    ' so every leave_group row for that pair gets the same credit.
                    SQL = "update emp_leave set balance=(balance + @pre_taken) where employee_id=@employee_id and leave_id=@leave_id"
                    InitializeCommand(strDbType)
                    ' The text has exactly three placeholders, and exactly these three parameters
                    ' are added.
                    AddParameter("@employee_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                    AddParameter("@leave_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("leave_id"))
                    ' pre_taken is Decimal and is simply added. A value of 0.5 raises a balance of
                    ' 4 to 4.5, and a negative value would lower it instead.
                    AddParameter("@pre_taken", SqlDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("pre_taken"))
                ElseIf strMasterTag.ToUpper = "SHIFT_SCHEDULE_UPDATE" Then
                    ' Converting month_date with style 101 and casting it back removes the time of
                    ' day, so whole days are compared. BETWEEN includes both ends. A schedule row
                    ' stamped 18:00 on the end day still matches when @dt_end holds midnight of
                    ' that day.
                    SQL = "update emp_shift_schedule set curr_shift_id=@intShiftId where cast(convert(varchar(10),month_date,101) as datetime) between @dt_start and @dt_end and roster_id=@roster_id and employee_id=@employee_id"
                    ' The text has five placeholders, and the five parameters below fill them.
                    InitializeCommand(strDbType)
                    ' The employee, roster and date range together choose which schedule days get
                    ' the new current shift.
                    AddParameter("@employee_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                    ' The new shift comes from the row column intShiftId, not from a column named
                    ' curr_shift_id.
                    AddParameter("@intShiftId", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("intShiftId"))
                    ' roster_id narrows the update to one roster's schedule rows for this
                    ' employee.
                    AddParameter("@roster_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("roster_id"))
                    ' If dt_start carries a time of day such as 08:00, the first day's rows
                    ' convert to midnight and fall before it, so that day is skipped. Midnight
                    ' values keep both end days inside the range.
                    AddParameter("@dt_start", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("dt_start"))
                    AddParameter("@dt_end", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("dt_end"))
                ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then

                    ' The template fields below are sent as VarChar, not NVarChar as in most other
                    ' branches.
                    SQL = "UPDATE template_master set name=@name,from_date=@from_date,to_date=@to_date,template_details=@template_details,remarks=@remarks where id=@id"
                    ' The SQL text has six placeholders, matched by the six parameters below.
                    InitializeCommand(strDbType)

                    ' @id selects the template row. The name, date range, details and remarks are
                    ' all replaced from the row.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    ' name is VarChar 50 and remarks VarChar 200, both single-byte text.
                    AddParameter("@name", SqlDbType.VarChar, 50, Master.Tables("Master_info").Rows(0).Item("name"))
                    ' from_date and to_date are DateTime values. No ordering between them is
                    ' checked here.
                    AddParameter("@from_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("from_date"))
                    AddParameter("@to_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("to_date"))
                    ' template_details is VarChar of size 1000, the largest field in this branch.
                    AddParameter("@template_details", SqlDbType.VarChar, 1000, Master.Tables("Master_info").Rows(0).Item("template_details"))
                    AddParameter("@remarks", SqlDbType.VarChar, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))

                ElseIf strMasterTag.ToUpper = "EMAILCONFIQ" Then

                    ' Here the SQL text is only a procedure name with no argument list, unlike the
                    ' exec text used for employees.
                    SQL = "sp_update_emailsetup"
                    ' SQL holds only the procedure name here. The same InitializeCommand call is
                    ' used as in the branches whose SQL is a full statement.
                    InitializeCommand(strDbType)

                    ' The With block reads Rows(0) once, and each .Item inside it reads from that
                    ' row. A missing column still raises an ArgumentException, as in the longer
                    ' form.
                    With Master.Tables("Master_info").Rows(0)
                        AddParameter("@id", SqlDbType.Int, 32, .Item("id"))
                        ' sender is VarChar 40 and mformat VarChar 2, both taken as the row holds
                        ' them.
                        AddParameter("@sender", SqlDbType.VarChar, 40, .Item("sender"))
                        AddParameter("@mformat", SqlDbType.VarChar, 2, .Item("mformat"))
                        AddParameter("@host", SqlDbType.VarChar, 100, .Item("host"))

                        ' The SMTP user name and password are VarChar 100 and pass as the row
                        ' holds them.
                        AddParameter("@username", SqlDbType.VarChar, 100, .Item("username"))
                        AddParameter("@password", SqlDbType.VarChar, 100, .Item("password"))
                        ' fromAdress keeps that spelling in both the parameter and the row column.
                        AddParameter("@fromAdress", SqlDbType.VarChar, 125, .Item("fromAdress"))
                        ' smtp_server is VarChar 200, while smtp_port is an Int.
                        AddParameter("@smtp_server", SqlDbType.VarChar, 200, .Item("smtp_server"))
                        AddParameter("@smtp_port", SqlDbType.Int, 32, .Item("smtp_port"))
                        ' is_default is text of size 125, not a bit.
                        AddParameter("@is_default", SqlDbType.VarChar, 125, .Item("is_default"))
                    End With

                ElseIf strMasterTag.ToUpper = "APP_RULES" Then
                    ' App_Config rows are found by id. name and value are written as text of up to
                    ' 300 characters.
                    SQL = "update App_Config set  disp_pos=@disp_pos, applied=@applied, name=@name, value=@value where id=@id"
                    InitializeCommand(strDbType)
                    ' The App_Config row is chosen by @id alone.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    ' disp_pos and applied are both Ints taken from the row.
                    AddParameter("@disp_pos", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("disp_pos"))
                    AddParameter("@applied", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("applied"))
                    AddParameter("@name", SqlDbType.NVarChar, 300, Master.Tables("Master_info").Rows(0).Item("name"))
                    AddParameter("@value", SqlDbType.NVarChar, 300, Master.Tables("Master_info").Rows(0).Item("value"))
                ElseIf strMasterTag.ToUpper = "TEMPLATE" Then
                    ' Mail templates are found by id. The mail header is sent as VarChar of up to
                    ' 1000 characters.
                    SQL = "UPDATE tbl_TemplateConfig set name=@name,short_name=@short_name,Process_name=@Process_name,Template_tag=@Template_Tag,Process_tag=@Process_tag,mailheader=@mailheader,remarks=@remarks where id=@id"
                    InitializeCommand(strDbType)

                    ' As in the e-mail branch, the With block reads one row. Every column named
                    ' inside it must exist in Master_info.
                    With Master.Tables("Master_info").Rows(0)
                        AddParameter("@id", SqlDbType.Int, 32, .Item("id"))
                        ' name, short_name, Process_name, Template_tag and Process_tag are all
                        ' VarChar 40.
                        AddParameter("@name", SqlDbType.VarChar, 40, .Item("name"))
                        AddParameter("@short_name", SqlDbType.VarChar, 40, .Item("short_name"))
                        AddParameter("@Process_name", SqlDbType.VarChar, 40, .Item("Process_name"))
                        AddParameter("@Template_tag", SqlDbType.VarChar, 40, .Item("Template_tag"))
                        AddParameter("@Process_tag", SqlDbType.VarChar, 40, .Item("Process_tag"))
                        AddParameter("@mailheader", SqlDbType.VarChar, 1000, .Item("mailheader"))
                        ' remarks is VarChar 200, like the other template-style branches.
                        AddParameter("@remarks", SqlDbType.VarChar, 200, .Item("remarks"))
                    End With
                ElseIf strMasterTag.ToUpper = "SMSCONFIQ" Then
                    ' SMS setups are found by id. The body is sent as VarChar of up to 160
                    ' characters.
                    SQL = "update tbl_SmsSetup set name=@name,short_name=@short_name,process_name=@process_name,Template_tag=@Template_tag,Process_tag=@Process_tag,Authentication_tag=@Authentication_tag,sms_body=@sms_body,remarks=@remarks where id=@id"
                    InitializeCommand(strDbType)
                    With Master.Tables("Master_info").Rows(0)
                        ' The SMS setup row is chosen by @id alone.
                        AddParameter("@id", SqlDbType.Int, 32, .Item("id"))
                        ' name is VarChar 50 and short_name 30, different from the 40s used by the
                        ' mail template branch.
                        AddParameter("@name", SqlDbType.VarChar, 50, .Item("name"))
                        AddParameter("@short_name", SqlDbType.VarChar, 30, .Item("short_name"))
                        AddParameter("@Process_name", SqlDbType.VarChar, 40, .Item("Process_name"))
                        AddParameter("@Template_tag", SqlDbType.VarChar, 40, .Item("Template_tag"))
                        AddParameter("@Process_tag", SqlDbType.VarChar, 40, .Item("Process_tag"))
                        ' Authentication_tag is an extra VarChar 40 that the mail template branch
                        ' lacks.
                        AddParameter("@Authentication_tag", SqlDbType.VarChar, 40, .Item("Authentication_tag"))
                        AddParameter("@sms_body", SqlDbType.VarChar, 160, .Item("sms_body"))
                        AddParameter("@remarks", SqlDbType.VarChar, 200, .Item("remarks"))
                    End With

                ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                    ' SMS API rows hold the API text and a message, each sent as VarChar of up to
                    ' 500 characters.
                    SQL = "update tbl_sms_api set name=@name,short_name=@short_name,api=@api,message=@message,remarks=@remarks where id=@id"
                    InitializeCommand(strDbType)
                    With Master.Tables("Master_info").Rows(0)
                        ' The SMS API row is chosen by @id alone.
                        AddParameter("@id", SqlDbType.Int, 32, .Item("id"))
                        ' name is VarChar 50 and short_name 30, the same sizes as the SMS setup.
                        AddParameter("@name", SqlDbType.VarChar, 50, .Item("name"))
                        AddParameter("@short_name", SqlDbType.VarChar, 30, .Item("short_name"))
                        ' api and message are each VarChar of size 500.
                        AddParameter("@api", SqlDbType.VarChar, 500, .Item("api"))
                        AddParameter("@message", SqlDbType.VarChar, 500, .Item("message"))
                        AddParameter("@remarks", SqlDbType.VarChar, 200, .Item("remarks"))
                    End With

                ElseIf strMasterTag.ToUpper = "REPORTTEMPLATE" Then
                    ' Report templates are keyed by template_id, not by an id column as most
                    ' masters are.
                    SQL = "update tbl_ReportTemplate set Name=@Name, SortName=@SortName,Report_type=@Report_type,Remarks=@Remarks, Header=@Header,Subheader=@Subheader where template_id= @template_id"
                    InitializeCommand(strDbType)
                    With Master.Tables("Master_info").Rows(0)
                        ' template_id is the only filter. The row must carry it under that name,
                        ' not as id.
                        AddParameter("@template_id", SqlDbType.Int, 32, .Item("template_id"))
                        ' Name, SortName and Report_type are single-byte text of 100, 50 and 50.
                        AddParameter("@Name", SqlDbType.VarChar, 100, .Item("Name"))
                        AddParameter("@SortName", SqlDbType.VarChar, 50, .Item("SortName"))
                        AddParameter("@Report_type", SqlDbType.VarChar, 50, .Item("Report_type"))
                        AddParameter("@Remarks", SqlDbType.VarChar, 200, .Item("Remarks"))
                        ' Header is VarChar 100 and Subheader 200.
                        AddParameter("@Header", SqlDbType.VarChar, 100, .Item("Header"))
                        AddParameter("@Subheader", SqlDbType.VarChar, 200, .Item("Subheader"))
                    End With

                ElseIf strMasterTag.ToUpper = "BANKMST" Then
                    ' cdate and cuser are written back along with the modified values. The row
                    ' must carry the creation values it was loaded with, or they are replaced.
                    SQL = "update Bank_Master set bank_name=@bank_name,disp_name=@disp_name,ifsc_code=@ifsc_code,account_no=@account_no,bank_add=@bank_add,country_id=@country_id,state_id=@state_id,city_id=@city_id,pin_code=@pin_code,bank_phone_no=@bank_phone_no,bank_email=@bank_email,bank_website=@bank_website,contact_name=@contact_name,contact_add=@contact_add,contact_mobile_no=@contact_mobile_no,contact_email=@contact_email,remarks=@remarks,is_active=@is_active,cdate=@cdate,mdate=@mdate,cuser=@cuser,muser=@muser where id=@id "
                    ' The SQL text has twenty-three placeholders, matched by the twenty-three
                    ' parameters below.
                    InitializeCommand(strDbType)
                    ' The bank record is found by id, and its is_active flag is sent as Int.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    ' bank_name and disp_name are each sized 100.
                    AddParameter("@bank_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("bank_name"))
                    AddParameter("@disp_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("disp_name"))
                    ' ifsc_code is sized 20 and account_no 100, both text.
                    AddParameter("@ifsc_code", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("ifsc_code"))
                    AddParameter("@account_no", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("account_no"))
                    AddParameter("@bank_add", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("bank_add"))
                    ' The bank's country, state and city are Int ids, the same as on the branch
                    ' record.
                    AddParameter("@country_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("country_id"))
                    AddParameter("@state_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("state_id"))
                    AddParameter("@city_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("city_id"))
                    AddParameter("@pin_code", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("pin_code"))
                    ' Phone is sized 50, and the email is 50 here against the 100 used by the
                    ' branch and employee email fields.
                    AddParameter("@bank_phone_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("bank_phone_no"))
                    AddParameter("@bank_email", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("bank_email"))
                    AddParameter("@bank_website", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("bank_website"))
                    ' The contact block holds a name, an address, a mobile and an email, each
                    ' taken from the row as given.
                    AddParameter("@contact_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("contact_name"))
                    AddParameter("@contact_add", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("contact_add"))
                    AddParameter("@contact_mobile_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("contact_mobile_no"))
                    AddParameter("@contact_email", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("contact_email"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                    AddParameter("@is_active", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("is_active"))
                    AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("cdate"))
                    ' mdate and muser also come from the row. This method stamps no current time
                    ' or user, so the caller supplies them.
                    AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("mdate"))
                    AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("cuser"))
                    AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("muser"))

                ElseIf strMasterTag.ToUpper = "PAYGRPMST" Then
                    ' As with the bank record, cdate and cuser are rewritten from the row, so they
                    ' must hold the loaded values.
                    SQL = "update paygroup_master set grp_name=@grp_name,app_date=@app_date,alw_id=@alw_id,amount=@amount,remarks=@remarks,is_active=@is_active,cdate=@cdate,mdate=@mdate,cuser=@cuser,muser=@muser where id=@id "
                    InitializeCommand(strDbType)
                    ' The pay group is found by id. alw_id and amount are both sent as Int.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    ' grp_name is sized 50, and app_date is a DateTime.
                    AddParameter("@grp_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("grp_name"))
                    AddParameter("@app_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("app_date"))
                    AddParameter("@alw_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("alw_id"))
                    ' amount is bound as an Int, so the row should hold a whole figure.
                    AddParameter("@amount", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("amount"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                    ' is_active is Int here, as in the bank branch, and mdate and muser come from
                    ' the row.
                    AddParameter("@is_active", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("is_active"))
                    AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("cdate"))
                    AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("mdate"))
                    AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("cuser"))
                    AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("muser"))

                ElseIf strMasterTag.ToUpper = "SLABMST" Then
                    ' Like the other masters with audit columns, cdate and cuser here come from
                    ' the row and overwrite what is stored.
                    SQL = "update slab_master set name=@name,max_amt=@max_amt,calc_mode=@calc_mode,calc_type=@calc_type,ded_type=@ded_type,formula_txt=@formula_txt,formula_id=@formula_id,remarks=@remarks,is_active=@is_active,cdate=@cdate,mdate=@mdate,cuser=@cuser,muser=@muser where id=@id "
                    InitializeCommand(strDbType)
                    ' The slab is found by id. max_amt is sent as Int.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    ' name is sized 30 here, and max_amt is the Int just below it.
                    AddParameter("@name", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("name"))
                    AddParameter("@max_amt", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("max_amt"))
                    ' calc_mode, calc_type and ded_type are text of size 30 each.
                    AddParameter("@calc_mode", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("calc_mode"))
                    AddParameter("@calc_type", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("calc_type"))
                    AddParameter("@ded_type", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("ded_type"))
                    ' formula_txt is sized 200 and formula_id 100. Both are stored as text and not
                    ' evaluated here.
                    AddParameter("@formula_txt", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("formula_txt"))
                    AddParameter("@formula_id", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("formula_id"))
                    ' remarks is sized 100 in this branch, rather than the 200 used in most
                    ' others.
                    AddParameter("@remarks", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("remarks"))
                    AddParameter("@is_active", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("is_active"))
                    AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("cdate"))
                    AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("mdate"))
                    AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("cuser"))
                    AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("muser"))

                ElseIf strMasterTag.ToUpper = "E" Or strMasterTag.ToUpper = "D" Then
                    ' Earnings ("E") and deductions ("D") share allowance_master and this one
                    ' text. The table column Encash_applicable is filled from
                    ' @encashable_applicable, which reads the row column encashable_applicable.
                    SQL = "update allowance_master set disp_pos=@disp_pos,name=@name,tag_type=@tag_type,calculation_base=@calculation_base,calculation_style=@calculation_style,on_heads=@on_heads,percentage_value=@percentage_value,every_month=@every_month,mode_of_payment=@mode_of_payment,show_in_ctc=@show_in_ctc,round_off=@round_off,tds_applicable=@tds_applicable,pf_applicable=@pf_applicable,esic_applicable=@esic_applicable,taxable_applicable=@taxable_applicable,bonus_applicable=@bonus_applicable,gratuity_applicable=@gratuity_applicable,formula_id=@formula_id,disp_name=@disp_name,is_active=@is_active,mdate=@mdate,muser=@muser,remarks=@remarks,Encash_applicable=@encashable_applicable,show_in_payscale=@show_in_payscale where id=@id"
                    ' The SQL text has twenty-six placeholders, and the twenty-six parameters
                    ' below fill them.
                    InitializeCommand(strDbType)
                    ' The allowance head is found by id. Its display position disp_pos is written
                    ' along with the other fields.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    ' disp_pos is an Int written as given.
                    AddParameter("@disp_pos", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("disp_pos"))
                    AddParameter("@name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("name"))
                    ' tag_type is read from the row, not from strMasterTag. "E" or "D" only
                    ' selects this branch, so the row's own tag_type decides what is stored.
                    AddParameter("@tag_type", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("tag_type"))
                    AddParameter("@calculation_base", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("calculation_base"))
                    AddParameter("@calculation_style", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("calculation_style"))
                    ' on_heads, calculation_base and calculation_style are free text of size 100.
                    AddParameter("@on_heads", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("on_heads"))
                    ' percentage_value is Decimal, so a figure such as 12.5 keeps its fraction.
                    AddParameter("@percentage_value", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("percentage_value"))
                    ' every_month, mode_of_payment and the applicable flags that follow are all
                    ' NVarChar 100 word values.
                    AddParameter("@every_month", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("every_month"))
                    AddParameter("@mode_of_payment", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("mode_of_payment"))
                    AddParameter("@show_in_ctc", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("show_in_ctc"))
                    AddParameter("@round_off", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("round_off"))
                    AddParameter("@tds_applicable", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("tds_applicable"))
                    AddParameter("@pf_applicable", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("pf_applicable"))
                    AddParameter("@esic_applicable", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("esic_applicable"))
                    AddParameter("@taxable_applicable", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("taxable_applicable"))
                    AddParameter("@bonus_applicable", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("bonus_applicable"))
                    AddParameter("@gratuity_applicable", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("gratuity_applicable"))
                    AddParameter("@formula_id", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("formula_id"))
                    ' disp_name is sized 100, the same as name.
                    AddParameter("@disp_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("disp_name"))
                    ' is_active is Bit in this branch.
                    AddParameter("@is_active", SqlDbType.Bit, 10, Master.Tables("Master_info").Rows(0).Item("is_active"))
                    ' This text writes mdate and muser but no cdate or cuser, so the creation
                    ' columns are left as stored.
                    AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("mdate"))
                    AddParameter("@muser", SqlDbType.Int, 100, Master.Tables("Master_info").Rows(0).Item("muser"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                    ' The parameter and column name here differ from the table column
                    ' Encash_applicable, as mapped in the SQL above.
                    AddParameter("@encashable_applicable", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("encashable_applicable"))
                    ' show_in_payscale is the last value in the SET list and another NVarChar 100
                    ' flag.
                    AddParameter("@show_in_payscale", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("show_in_payscale"))
                ElseIf strMasterTag.ToUpper = "PF" Then
                    ' PF settings are keyed by pf_id rather than id.
                    SQL = "Update pf_setting set pf_name=@pf_name,pf_appldate=@pf_appldate,pf_office=@pf_office,pension_wages=@pension_wages,pension_amount=@pension_amount,ac01=@ac01,ac10=@ac10,ac2=@ac2,emplr_contr=@emplr_contr,ac21=@ac21,ac22=@ac22,pf_roundoff=@pf_roundoff,wages_ac21=@wages_ac21,ac2_amt_base=@ac2_amt_base,ac22_amt_base=@ac22_amt_base,pf_emp_wages=@pf_emp_wages,pf_employer_wages=@pf_employer_wages,PF_Form12A_Data=@PF_Form12A_Data,MIN_AMT_AC2=@MIN_AMT_AC2,MIN_AMT_AC22=@MIN_AMT_AC22,epf_calc=@epf_calc,is_active=@is_active,mdate=@mdate,muser=@muser,remarks=@remarks where pf_id=@pf_id"
                    InitializeCommand(strDbType)
                    ' pf_id is the only filter, so the row must carry it under that name.
                    AddParameter("@pf_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("pf_id"))
                    AddParameter("@pf_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("pf_name"))
                    ' pf_appldate is a DateTime, and pf_office is text of size 32 here.
                    AddParameter("@pf_appldate", SqlDbType.DateTime, 12, Master.Tables("Master_info").Rows(0).Item("pf_appldate"))
                    AddParameter("@pf_office", SqlDbType.NVarChar, 32, Master.Tables("Master_info").Rows(0).Item("pf_office"))
                    ' pension_wages and pension_amount are bound as Ints.
                    AddParameter("@pension_wages", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("pension_wages"))
                    AddParameter("@pension_amount", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("pension_amount"))
                    ' ac01, ac10, ac2, emplr_contr, ac21 and ac22 are Decimal, so fractional
                    ' figures such as 0.5 are kept.
                    AddParameter("@ac01", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("ac01"))
                    AddParameter("@ac10", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("ac10"))
                    AddParameter("@ac2", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("ac2"))
                    AddParameter("@emplr_contr", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("emplr_contr"))
                    AddParameter("@ac21", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("ac21"))
                    AddParameter("@ac22", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("ac22"))
                    ' pf_roundoff, wages_ac21, ac2_amt_base and ac22_amt_base are text of size
                    ' 100.
                    AddParameter("@pf_roundoff", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("pf_roundoff"))
                    AddParameter("@wages_ac21", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("wages_ac21"))
                    AddParameter("@ac2_amt_base", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("ac2_amt_base"))
                    AddParameter("@ac22_amt_base", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("ac22_amt_base"))
                    ' pf_emp_wages and pf_employer_wages are Ints.
                    AddParameter("@pf_emp_wages", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("pf_emp_wages"))
                    AddParameter("@pf_employer_wages", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("pf_employer_wages"))
                    ' PF_Form12A_Data is text of size 100, and MIN_AMT_AC2 and MIN_AMT_AC22 are
                    ' Ints.
                    AddParameter("@PF_Form12A_Data", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("PF_Form12A_Data"))
                    AddParameter("@MIN_AMT_AC2", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("MIN_AMT_AC2"))
                    AddParameter("@MIN_AMT_AC22", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("MIN_AMT_AC22"))
                    ' epf_calc and is_active are Bit here.
                    AddParameter("@epf_calc", SqlDbType.Bit, 10, Master.Tables("Master_info").Rows(0).Item("epf_calc"))
                    AddParameter("@is_active", SqlDbType.Bit, 10, Master.Tables("Master_info").Rows(0).Item("is_active"))
                    ' mdate and muser come from the row, and no cdate is written.
                    AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("mdate"))
                    AddParameter("@muser", SqlDbType.Int, 100, Master.Tables("Master_info").Rows(0).Item("muser"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                ElseIf strMasterTag.ToUpper = "EMP_PF" Then
                    ' The employee PF settings go through a procedure named without an exec prefix
                    ' or argument list. The values are supplied by the parameters below.
                    SQL = "sp_Update_employeesPf"
                    InitializeCommand(strDbType)
                    ' emp_id and pf_id identify whose PF setting is saved and which PF master it
                    ' follows.
                    AddParameter("@emp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("emp_id"))
                    ' pf_id is bound beside emp_id. The procedure receives both as Ints.
                    AddParameter("@pf_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("pf_id"))
                    ' pension_status is text of size 100 passed to the procedure.
                    AddParameter("@pension_status", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("pension_status"))
                    AddParameter("@app_date", SqlDbType.DateTime, 12, Master.Tables("Master_info").Rows(0).Item("app_date"))
                    AddParameter("@pf_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("pf_name"))
                    ' vpf is an Int that the PF master branch does not have.
                    AddParameter("@vpf", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("vpf"))
                    AddParameter("@pension_wages", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("pension_wages"))
                    AddParameter("@pf_emp_wages", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("pf_emp_wages"))
                    AddParameter("@pf_employer_wages", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("pf_employer_wages"))
                    AddParameter("@pension_amount", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("pension_amount"))
                    ' ac01, ac10 and ac2 are Decimal here, as in the PF master.
                    AddParameter("@ac01", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("ac01"))
                    AddParameter("@ac10", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("ac10"))
                    AddParameter("@ac2", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("ac2"))
                    ' emplr_contr_ac01 is read from its own column. The PF master reads
                    ' emplr_contr instead, so rows for the two tags differ here.
                    AddParameter("@emplr_contr_ac01", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("emplr_contr_ac01"))
                    AddParameter("@ac21", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("ac21"))
                    AddParameter("@ac22", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("ac22"))
                    ' The round-off and base fields are text of size 100, as in the PF master.
                    AddParameter("@pf_roundoff", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("pf_roundoff"))
                    AddParameter("@wages_ac21", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("wages_ac21"))
                    AddParameter("@ac2_amt_base", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("ac2_amt_base"))
                    AddParameter("@ac22_amt_base", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("ac22_amt_base"))
                    AddParameter("@PF_Form12A_Data", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("PF_Form12A_Data"))
                    AddParameter("@MIN_AMT_AC2", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("MIN_AMT_AC2"))
                    AddParameter("@MIN_AMT_AC22", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("MIN_AMT_AC22"))
                    ' epf_calc and is_active are Bit.
                    AddParameter("@epf_calc", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0).Item("epf_calc"))
                    AddParameter("@is_active", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0).Item("is_active"))
                    AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("mdate"))
                    AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("muser"))
                    ' pf_alwd and pf_no are text of size 100 here, against 3 and 50 on the company
                    ' and branch records.
                    AddParameter("@pf_alwd", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("pf_alwd"))
                    AddParameter("@pf_no", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("pf_no"))
                    ' app_date_pension is a DateTime separate from app_date above.
                    AddParameter("@app_date_pension", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("app_date_pension"))
                    ' uan_no is text of size 12.
                    AddParameter("@uan_no", SqlDbType.NVarChar, 12, Master.Tables("Master_info").Rows(0).Item("uan_no"))
                    ' ValidUpto is a DateTime, and the same column name appears in the employee
                    ' ESIC branch.
                    AddParameter("@ValidUpto", SqlDbType.DateTime, 100, Master.Tables("Master_info").Rows(0).Item("ValidUpto"))
                ElseIf strMasterTag.ToUpper = "ESIC" Then
                    ' ESIC settings are keyed by esic_id rather than id.
                    SQL = "update esic_config set esic_name=@esic_name,app_date=@app_date,esic_wageslimit=@esic_wageslimit,employee_contr=@employee_contr,roundoff_ee=@roundoff_ee,employer_contr=@employer_contr,roundoff_er=@roundoff_er,is_active=@is_active,mdate=@mdate,muser=@muser,remarks=@remarks where esic_id=@esic_id"
                    ' The SQL text has twelve placeholders, matched by the twelve parameters
                    ' below.
                    InitializeCommand(strDbType)
                    ' The ESIC settings row is found by the @esic_id value bound here.
                    AddParameter("@esic_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("esic_id"))
                    ' esic_name is text of size 100.
                    AddParameter("@esic_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("esic_name"))
                    ' app_date is a DateTime here.
                    AddParameter("@app_date", SqlDbType.DateTime, 100, Master.Tables("Master_info").Rows(0).Item("app_date"))
                    ' esic_wageslimit is bound as text in this branch, while the employee ESIC
                    ' branch binds it as an Int.
                    AddParameter("@esic_wageslimit", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("esic_wageslimit"))
                    ' employee_contr and employer_contr are Decimal, so fractional figures such as
                    ' 0.75 are kept.
                    AddParameter("@employee_contr", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("employee_contr"))
                    ' roundoff_ee and roundoff_er are text of size 100.
                    AddParameter("@roundoff_ee", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("roundoff_ee"))
                    AddParameter("@employer_contr", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("employer_contr"))
                    AddParameter("@roundoff_er", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("roundoff_er"))
                    ' is_active is Bit, and mdate and muser come from the row.
                    AddParameter("@is_active", SqlDbType.Bit, 10, Master.Tables("Master_info").Rows(0).Item("is_active"))
                    AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("mdate"))
                    AddParameter("@muser", SqlDbType.Int, 100, Master.Tables("Master_info").Rows(0).Item("muser"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                ElseIf strMasterTag.ToUpper = "EMP_ESIC" Then
                    ' The employee ESIC settings use the same bare procedure-name form as the
                    ' employee PF branch.
                    SQL = "sp_update_employeesEsic"
                    InitializeCommand(strDbType)
                    ' emp_id and esic_id identify whose ESIC setting is saved and which ESIC
                    ' master it follows.
                    AddParameter("@emp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("emp_id"))
                    ' esic_id is bound beside emp_id, and both are Ints.
                    AddParameter("@esic_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("esic_id"))
                    ' esic_start_date is a DateTime with no counterpart in the ESIC master branch.
                    AddParameter("@esic_start_date", SqlDbType.DateTime, 100, Master.Tables("Master_info").Rows(0).Item("esic_start_date"))
                    AddParameter("@esic_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("esic_name"))
                    ' ee_wages and er_wages are Ints.
                    AddParameter("@ee_wages", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("ee_wages"))
                    AddParameter("@er_wages", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("er_wages"))
                    ' ee_contr and er_contr are Decimal. These column names differ from the ESIC
                    ' master's employee_contr and employer_contr.
                    AddParameter("@ee_contr", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("ee_contr"))
                    AddParameter("@er_contr", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("er_contr"))
                    ' esic_dispensary is text of size 100.
                    AddParameter("@esic_dispensary", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("esic_dispensary"))
                    ' esic_wageslimit is an Int here, so the row must hold a number.
                    AddParameter("@esic_wageslimit", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("esic_wageslimit"))
                    AddParameter("@roundoff_ee", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("roundoff_ee"))
                    AddParameter("@roundoff_er", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("roundoff_er"))
                    AddParameter("@is_active", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0).Item("is_active"))
                    AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("mdate"))
                    AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("muser"))
                    ' esi_alwd and esi_no use "esi", not "esic", in both the parameter and the row
                    ' column.
                    AddParameter("@esi_alwd", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("esi_alwd"))
                    AddParameter("@esi_no", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("esi_no"))
                    ' ValidUpto is a DateTime.
                    AddParameter("@ValidUpto", SqlDbType.DateTime, 100, Master.Tables("Master_info").Rows(0).Item("ValidUpto"))
                ElseIf strMasterTag.ToUpper = "OTMST" Then
                    ' OT settings are keyed by ot_id rather than id.
                    SQL = "update ot_Config set ot_name=@ot_name,app_date=@app_date,calc_mode=@calc_mode,pay_rate=@pay_rate,max_ot_alwd=@max_ot_alwd,round_off=@round_off,round_type=@round_type,is_show=@is_show,is_esic=@is_esic,formula=@formula,formula_id=@formula_id,is_active=@is_active,mdate=@mdate,muser=@muser,remarks=@remarks,ot_wages=@ot_wages,ot_as_shift_hrs=@ot_as_shift_hrs where ot_id=@ot_id"
                    InitializeCommand(strDbType)
                    ' ot_id is the only filter.
                    AddParameter("@ot_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("ot_id"))
                    ' ot_name is text of size 100.
                    AddParameter("@ot_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("ot_name"))
                    ' SqlDbType.Date carries no time of day, so any time part in app_date is
                    ' dropped for this record. The other branches send app_date as DateTime.
                    AddParameter("@app_date", SqlDbType.Date, 100, Master.Tables("Master_info").Rows(0).Item("app_date"))
                    AddParameter("@calc_mode", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("calc_mode"))
                    ' pay_rate is Decimal, so a figure such as 1.5 keeps its fraction.
                    AddParameter("@pay_rate", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("pay_rate"))
                    ' max_ot_alwd is an Int.
                    AddParameter("@max_ot_alwd", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("max_ot_alwd"))
                    ' round_off is an Int here, although other branches send a column of that name
                    ' as text.
                    AddParameter("@round_off", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("round_off"))
                    AddParameter("@round_type", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("round_type"))
                    ' is_show and is_esic are Bit.
                    AddParameter("@is_show", SqlDbType.Bit, 12, Master.Tables("Master_info").Rows(0).Item("is_show"))
                    AddParameter("@is_esic", SqlDbType.Bit, 12, Master.Tables("Master_info").Rows(0).Item("is_esic"))
                    ' formula and formula_id are text of size 100. Neither is evaluated here.
                    AddParameter("@formula", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("formula"))
                    AddParameter("@formula_id", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("formula_id"))
                    ' is_active is Bit, and mdate and muser come from the row.
                    AddParameter("@is_active", SqlDbType.Bit, 10, Master.Tables("Master_info").Rows(0).Item("is_active"))
                    AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("mdate"))
                    AddParameter("@muser", SqlDbType.Int, 100, Master.Tables("Master_info").Rows(0).Item("muser"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                    ' ot_wages is an Int in this branch, while the employee OT branch binds it as
                    ' Decimal.
                    AddParameter("@ot_wages", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("ot_wages"))
                    ' ot_as_shift_hrs is an Int.
                    AddParameter("@ot_as_shift_hrs", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("ot_as_shift_hrs"))
                ElseIf strMasterTag.ToUpper = "EMP_OT" Then
                    ' The employee OT settings use the same bare procedure-name form, with extra
                    ' day-basis flags that the OT master lacks.
                    SQL = "sp_update_EmployeesOt"
                    InitializeCommand(strDbType)
                    ' emp_id and ot_id identify whose OT setting is saved and which OT master it
                    ' follows.
                    AddParameter("@emp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("emp_id"))
                    ' ot_id is bound beside emp_id, and both are Ints.
                    AddParameter("@ot_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("ot_id"))
                    AddParameter("@ot_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("ot_name"))
                    ' app_date is a DateTime here, so its time part is kept, unlike the Date used
                    ' in the OT master.
                    AddParameter("@app_date", SqlDbType.DateTime, 100, Master.Tables("Master_info").Rows(0).Item("app_date"))
                    AddParameter("@calc_mode", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("calc_mode"))
                    ' pay_rate is Decimal, and max_ot_alwd and round_off are Ints, as in the OT
                    ' master.
                    AddParameter("@pay_rate", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("pay_rate"))
                    AddParameter("@max_ot_alwd", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("max_ot_alwd"))
                    AddParameter("@round_off", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("round_off"))
                    AddParameter("@round_type", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("round_type"))
                    AddParameter("@formula", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("formula"))
                    AddParameter("@formula_id", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("formula_id"))
                    AddParameter("@is_show", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0).Item("is_show"))
                    AddParameter("@is_esic", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0).Item("is_esic"))
                    ' is_calday and is_fxd are Bit, and fxd_days is an Int. None of the three
                    ' exists in the OT master branch.
                    AddParameter("@is_calday", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0).Item("is_calday"))
                    AddParameter("@is_fxd", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0).Item("is_fxd"))
                    AddParameter("@fxd_days", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("fxd_days"))
                    ' is_active is Bit, and mdate and muser come from the row.
                    AddParameter("@is_active", SqlDbType.Bit, 100, Master.Tables("Master_info").Rows(0).Item("is_active"))
                    AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("mdate"))
                    AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("muser"))
                    ' ot_grp_id is an Int link that only the employee branch sends.
                    AddParameter("@ot_grp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("ot_grp_id"))
                    ' ot_wages is Decimal here, so a fractional value survives.
                    AddParameter("@ot_wages", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("ot_wages"))
                    AddParameter("@ot_as_shift_hrs", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("ot_as_shift_hrs"))


                ElseIf strMasterTag.ToUpper = "BONUS" Then
                    ' The bonus master is keyed by bon_id. It stores both the pay month and the
                    ' start month as DateTime.
                    SQL = "update bonus_setting set bon_name=@bon_name,min_workdays=@min_workdays,bon_calcmode=@bon_calcmode,if_perc=@if_perc,wages_bon=@wages_bon,max_bon_amnt=@max_bon_amnt,bon_arrrear=@bon_arrrear,cross_arrear=@cross_arrear,app_date=@app_date,is_active=@is_active,mdate=@mdate,muser=@muser,remarks=@remarks,pay_month=@pay_month,start_month=@start_month where bon_id=@bon_id "
                    ' The SQL text has sixteen placeholders, matched by the sixteen parameters
                    ' below.
                    InitializeCommand(strDbType)
                    ' bon_id is the only filter.
                    AddParameter("@bon_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("bon_id"))
                    AddParameter("@bon_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("bon_name"))
                    ' min_workdays is an Int, and bon_calcmode is text of size 100.
                    AddParameter("@min_workdays", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("min_workdays"))
                    AddParameter("@bon_calcmode", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("bon_calcmode"))
                    ' if_perc is Decimal, so a percentage such as 8.33 keeps its fraction.
                    AddParameter("@if_perc", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("if_perc"))
                    ' wages_bon and max_bon_amnt are Ints.
                    AddParameter("@wages_bon", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("wages_bon"))
                    AddParameter("@max_bon_amnt", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("max_bon_amnt"))
                    ' The bonus master's column, parameter and row column are all spelled
                    ' bon_arrrear. The employee bonus branch uses bon_arrear instead.
                    AddParameter("@bon_arrrear", SqlDbType.Bit, 10, Master.Tables("Master_info").Rows(0).Item("bon_arrrear"))
                    ' cross_arrear is Bit, like bon_arrrear.
                    AddParameter("@cross_arrear", SqlDbType.Bit, 10, Master.Tables("Master_info").Rows(0).Item("cross_arrear"))
                    ' app_date is a DateTime.
                    AddParameter("@app_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("app_date"))
                    ' is_active is Bit, and mdate and muser come from the row.
                    AddParameter("@is_active", SqlDbType.Bit, 10, Master.Tables("Master_info").Rows(0).Item("is_active"))
                    AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("mdate"))
                    AddParameter("@muser", SqlDbType.Int, 100, Master.Tables("Master_info").Rows(0).Item("muser"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                    AddParameter("@pay_month", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("pay_month"))
                    AddParameter("@start_month", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("start_month"))
                ElseIf strMasterTag.ToUpper = "EMP_BONUS" Then
                    ' The employee bonus settings are saved through a procedure. Its arrear flag
                    ' is named @bon_arrear and read from the row column bon_arrear. The bonus
                    ' master uses bon_arrrear for the same flag.
                    SQL = "sp_update_employeesBonus"
                    InitializeCommand(strDbType)
                    ' emp_id and bon_id identify whose bonus setting is saved and which bonus
                    ' master it follows.
                    AddParameter("@emp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("emp_id"))
                    ' bon_id is bound beside emp_id, and both are Ints.
                    AddParameter("@bon_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("bon_id"))
                    AddParameter("@bon_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("bon_name"))
                    ' app_date is a DateTime.
                    AddParameter("@app_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("app_date"))
                    AddParameter("@min_workdays", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("min_workdays"))
                    AddParameter("@bon_calcmode", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("bon_calcmode"))
                    ' if_perc is Decimal, and the wage and cap fields are Ints, as in the master.
                    AddParameter("@if_perc", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("if_perc"))
                    AddParameter("@wages_bon", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("wages_bon"))
                    AddParameter("@max_bon_amnt", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("max_bon_amnt"))
                    AddParameter("@bon_arrear", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0).Item("bon_arrear"))
                    ' cross_arrear and is_active are Bit.
                    AddParameter("@cross_arrear", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0).Item("cross_arrear"))
                    AddParameter("@is_active", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0).Item("is_active"))
                    AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("mdate"))
                    AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("muser"))
                    ' bonus_alwd is text of size 100 and bonus_grp_id an Int. The master branch
                    ' has neither.
                    AddParameter("@bonus_alwd", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("bonus_alwd"))
                    AddParameter("@bonus_grp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("bonus_grp_id"))
                ElseIf strMasterTag.ToUpper = "NOMINEE_ADD" Then
                    ' A nominee row is found by emp_id and sno together, so sno alone need not be
                    ' unique across employees. The creation columns cdate and cuser are rewritten
                    ' from the row.
                    SQL = "update emp_nomination set app_date=@app_date,name_n=@name_n,gender_n=@gender_n,dob=@dob,relationship_id=@relationship_id,add_n=@add_n,country_id_n=@country_id_n,state_id_n=@state_id_n,city_id_n=@city_id_n,pin_code_n=@pin_code_n,phone_no_n=@phone_no_n,email_n=@email_n,status=@status,name_g=@name_g,gender_g=@gender_g,add_g=@add_g,country_id_g=@country_id_g,state_id_g=@state_id_g,city_id_g=@city_id_g,pin_code_g=@pin_code_g,phone_no_g=@phone_no_g,email_g=@email_g,is_pf=@is_pf,pf_per=@pf_per,is_esic=@is_esic,esic_per=@esic_per,is_pension=@is_pension,pension_per=@pension_per,is_active=@is_active,cdate=@cdate,mdate=@mdate,cuser=@cuser,muser=@muser,remarks=@remarks,is_nominee=@is_nominee where emp_id=@emp_id and sno=@sno "
                    ' The text has thirty-six placeholders, and all thirty-six are added below.
                    ' @emp_id and @sno appear only in the WHERE clause.
                    InitializeCommand(strDbType)
                    ' sno and emp_id are both Ints.
                    AddParameter("@sno", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("sno"))
                    AddParameter("@emp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("emp_id"))
                    ' app_date and dob are DateTime values.
                    AddParameter("@app_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("app_date"))
                    ' The nominee fields end in _n, and a parallel block ending in _g follows with
                    ' the same types and sizes.
                    AddParameter("@name_n", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("name_n"))
                    AddParameter("@gender_n", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("gender_n"))
                    AddParameter("@dob", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("dob"))
                    ' relationship_id is an Int link.
                    AddParameter("@relationship_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("relationship_id"))
                    AddParameter("@add_n", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("add_n"))
                    ' The nominee's country, state and city are Int ids.
                    AddParameter("@country_id_n", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("country_id_n"))
                    AddParameter("@state_id_n", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("state_id_n"))
                    AddParameter("@city_id_n", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("city_id_n"))
                    AddParameter("@pin_code_n", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("pin_code_n"))
                    AddParameter("@phone_no_n", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("phone_no_n"))
                    AddParameter("@email_n", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("email_n"))
                    ' status is text of size 50.
                    AddParameter("@status", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("status"))
                    AddParameter("@name_g", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("name_g"))
                    AddParameter("@gender_g", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("gender_g"))
                    AddParameter("@add_g", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("add_g"))
                    AddParameter("@country_id_g", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("country_id_g"))
                    AddParameter("@state_id_g", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("state_id_g"))
                    AddParameter("@city_id_g", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("city_id_g"))
                    AddParameter("@pin_code_g", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("pin_code_g"))
                    AddParameter("@phone_no_g", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("phone_no_g"))
                    AddParameter("@email_g", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("email_g"))
                    ' is_pf, is_esic and is_pension are Int flags. pf_per, esic_per and
                    ' pension_per are Decimal, so shares such as 50.5 can be stored. Nothing here
                    ' checks any total across nominee rows.
                    AddParameter("@is_pf", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("is_pf"))
                    AddParameter("@pf_per", SqlDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("pf_per"))
                    AddParameter("@is_esic", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("is_esic"))
                    AddParameter("@esic_per", SqlDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("esic_per"))
                    AddParameter("@is_pension", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("is_pension"))
                    AddParameter("@pension_per", SqlDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("pension_per"))
                    ' is_active is an Int in this branch.
                    AddParameter("@is_active", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("is_active"))
                    AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("cdate"))
                    AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("mdate"))
                    AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("cuser"))
                    AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("muser"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                    ' is_nominee is an Int and the last value in the SET list.
                    AddParameter("@is_nominee", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("is_nominee"))

                ElseIf strMasterTag.ToUpper = "GRATMST" Then
                    ' The table column max_AmtPayable takes @max_amtpayable, which is read from
                    ' the row column max_amtpayable.
                    SQL = "update gratuity_master set name=@name,app_date=@app_date,days_for_calc=@days_for_calc,min_eligible=@min_eligible,max_eligible=@max_eligible,is_active=@is_active,mdate=@mdate,muser=@muser,remarks=@remarks,max_AmtPayable=@max_amtpayable where id=@id"
                    InitializeCommand(strDbType)
                    ' The gratuity row is chosen by @id alone.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("name"))
                    ' app_date is a DateTime.
                    AddParameter("@app_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("app_date"))
                    ' days_for_calc, min_eligible and max_eligible are Ints written as given.
                    AddParameter("@days_for_calc", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("days_for_calc"))
                    AddParameter("@min_eligible", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("min_eligible"))
                    AddParameter("@max_eligible", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("max_eligible"))
                    ' max_amtpayable is Decimal.
                    AddParameter("@max_amtpayable", SqlDbType.Decimal, 18, Master.Tables("Master_info").Rows(0).Item("max_amtpayable"))
                    ' is_active is Bit, and mdate and muser come from the row.
                    AddParameter("@is_active", SqlDbType.Bit, 10, Master.Tables("Master_info").Rows(0).Item("is_active"))
                    AddParameter("@mdate", SqlDbType.DateTime, 10, Master.Tables("Master_info").Rows(0).Item("mdate"))
                    AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("muser"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("remarks"))
                ElseIf strMasterTag.ToUpper = "ARREARS" Then
                    ' Arrear heads are found by id. allow_name and allow_id are both sent as text.
                    SQL = "update arrear_master set name=@name,allow_name=@allow_name,allow_id=@allow_id,app_date=@app_date,calc_pf=@calc_pf,calc_esi=@calc_esi,is_taxable=@is_taxable,calc_bonus=@calc_bonus,calc_gratuity=@calc_gratuity,round_off=@round_off,mdate=@mdate,muser=@muser,is_active=@is_active,remarks=@remarks where id=@id"
                    InitializeCommand(strDbType)
                    ' The arrear head is chosen by @id alone.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("name"))
                    ' allow_name is sized 200 and allow_id 100.
                    AddParameter("@allow_name", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("allow_name"))
                    AddParameter("@allow_id", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("allow_id"))
                    ' app_date is a DateTime.
                    AddParameter("@app_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("app_date"))
                    ' calc_pf, calc_esi, is_taxable, calc_bonus and calc_gratuity are text flags
                    ' of size 100.
                    AddParameter("@calc_pf", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("calc_pf"))
                    AddParameter("@calc_esi", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("calc_esi"))
                    AddParameter("@is_taxable", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("is_taxable"))
                    AddParameter("@calc_bonus", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("calc_bonus"))
                    AddParameter("@calc_gratuity", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("calc_gratuity"))
                    ' round_off is text of size 10.
                    AddParameter("@round_off", SqlDbType.NVarChar, 10, Master.Tables("Master_info").Rows(0).Item("round_off"))
                    AddParameter("@cdate", SqlDbType.DateTime, 10, Master.Tables("Master_info").Rows(0).Item("cdate"))
                    AddParameter("@mdate", SqlDbType.DateTime, 10, Master.Tables("Master_info").Rows(0).Item("mdate"))
                    AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("cuser"))
                    AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("muser"))
                    ' is_active is Bit.
                    AddParameter("@is_active", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0).Item("is_active"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("remarks"))

                ElseIf strMasterTag.ToUpper = "PTMST" Then
                    ' The professional tax master is found by id. state_id ties it to a state row.
                    SQL = "update pt_master set name=@name,pt_reg_no=@pt_reg_no,app_date=@app_date,state_id=@state_id,ded_on=@ded_on,calc_mode=@calc_mode,ded_type=@ded_type,add_ded_type=@add_ded_type,calc_base=@calc_base,xmpt_4_handicap=@xmpt_4_handicap,formula_txt=@formula_txt,formula_id=@formula_id,add_month=@add_month,max_yr_ded=@max_yr_ded,is_active=@is_active,mdate=@mdate,muser=@muser,remarks=@remarks where id=@id "
                    InitializeCommand(strDbType)
                    ' The professional tax row is chosen by @id alone.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("name"))
                    ' pt_reg_no is text of size 100.
                    AddParameter("@pt_reg_no", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("pt_reg_no"))
                    AddParameter("@app_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("app_date"))
                    AddParameter("@state_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("state_id"))
                    ' ded_on, calc_mode, ded_type, add_ded_type and calc_base are text of size
                    ' 100.
                    AddParameter("@ded_on", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("ded_on"))
                    AddParameter("@calc_mode", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("calc_mode"))
                    AddParameter("@ded_type", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("ded_type"))
                    AddParameter("@add_ded_type", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("add_ded_type"))
                    AddParameter("@calc_base", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("calc_base"))
                    ' xmpt_4_handicap is a text flag of size 100.
                    AddParameter("@xmpt_4_handicap", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("xmpt_4_handicap"))
                    ' formula_txt and formula_id are text of size 100 and are stored without being
                    ' evaluated.
                    AddParameter("@formula_txt", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("formula_txt"))
                    AddParameter("@formula_id", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("formula_id"))
                    ' add_month is a DateTime.
                    AddParameter("@add_month", SqlDbType.DateTime, 10, Master.Tables("Master_info").Rows(0).Item("add_month"))
                    ' max_yr_ded is Decimal.
                    AddParameter("@max_yr_ded", SqlDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("max_yr_ded"))
                    ' is_active is Bit.
                    AddParameter("@is_active", SqlDbType.Bit, 100, Master.Tables("Master_info").Rows(0).Item("is_active"))
                    AddParameter("@cdate", SqlDbType.DateTime, 10, Master.Tables("Master_info").Rows(0).Item("cdate"))
                    AddParameter("@mdate", SqlDbType.DateTime, 10, Master.Tables("Master_info").Rows(0).Item("mdate"))
                    AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("cuser"))
                    AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("muser"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                ElseIf strMasterTag.ToUpper = "REIMBURSE" Then
                    ' Reimbursement heads are found by id. max_amount is sent as NVarChar, not as
                    ' a number.
                    SQL = "Update reimbursement_master Set name=@name,disp_name=@disp_name,app_date=@app_date,max_amount=@max_amount,is_active=@is_active,mdate=@mdate,muser=@muser,remarks=@remarks where id=@id"
                    InitializeCommand(strDbType)
                    ' The reimbursement row is chosen by @id alone.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    ' name and disp_name are each sized 50.
                    AddParameter("@name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("name"))
                    AddParameter("@disp_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("disp_name"))
                    ' app_date is a DateTime.
                    AddParameter("@app_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("app_date"))
                    AddParameter("@max_amount", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("max_amount"))
                    ' is_active is Bit.
                    AddParameter("@is_active", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0).Item("is_active"))
                    AddParameter("@cdate", SqlDbType.DateTime, 10, Master.Tables("Master_info").Rows(0).Item("cdate"))
                    AddParameter("@mdate", SqlDbType.DateTime, 10, Master.Tables("Master_info").Rows(0).Item("mdate"))
                    AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("cuser"))
                    AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("muser"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("remarks"))
                ElseIf strMasterTag.ToUpper = "LOANADVANCE_MODIFY" Then
                    ' The WHERE clause has no sno, so every loan_advance_payment row with this
                    ' emp_id, tran_id and tag_type gets the same receipt_amt and pending_amt.
                    SQL = "update loan_advance_payment Set receipt_amt=@receipt_amt,pending_amt=@pending_amt where emp_id=@emp_id and tran_id=@tran_id and tag_type=@tag_type "
                    InitializeCommand(strDbType)
                    ' receipt_amt and pending_amt are not computed here. A loan of 10000 with 2000
                    ' received is stored with whatever pair the row holds, such as 2000 and 8000.
                    AddParameter("@receipt_amt", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("receipt_amt"))
                    AddParameter("@pending_amt", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("pending_amt"))
                    ' emp_id, tran_id and tag_type all appear only in the WHERE clause. They
                    ' decide which rows change, and they are not written.
                    AddParameter("@emp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("emp_id"))
                    AddParameter("@tran_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("tran_id"))
                    ' tag_type is text of size 50, matched exactly against the stored value.
                    AddParameter("@tag_type", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("tag_type"))
                ElseIf strMasterTag.ToUpper = "ADVANCEPAYMENT" Or strMasterTag.ToUpper = "LOANPAYMENT" Then
                    ' LOANPAYMENT and ADVANCEPAYMENT share one parameter list. Only the loan text
                    ' also sets loan_type_id and interest_rate. Both texts find the row by emp_id
                    ' and sno.
                    If strMasterTag.ToUpper = "LOANPAYMENT" Then
                        ' The loan text writes nineteen columns and matches on emp_id and sno. It
                        ' has two more placeholders than the advance text.
                        SQL = "update  loan_advance_payment Set tran_id=@tran_id,tran_date=@tran_date,amount=@amount,installment=@installment,tot_installment=@tot_installment,receipt_amt=@receipt_amt,pending_amt=@pending_amt,ded_start=@ded_start,tag_type=@tag_type,loan_type_id=@loan_type_id,interest_rate=@interest_rate,interest_amt=@interest_amt,amt_receivable=@amt_receivable,approval_id=@approval_id,mdate=@mdate,muser=@muser,remarks=@remarks where emp_id=@emp_id and sno=@sno "
                    Else
                        ' The advance text still writes interest_amt and amt_receivable, so the
                        ' row needs those columns even for an advance.
                        SQL = "update  loan_advance_payment Set tran_id=@tran_id,tran_date=@tran_date,amount=@amount,installment=@installment,tot_installment=@tot_installment,receipt_amt=@receipt_amt,pending_amt=@pending_amt,ded_start=@ded_start,tag_type=@tag_type,approval_id=@approval_id,mdate=@mdate,muser=@muser,interest_amt=@interest_amt,amt_receivable=@amt_receivable,remarks=@remarks where emp_id=@emp_id and sno=@sno "
                    End If
                    ' Under either text, all parameters that do not depend on the tag are added
                    ' below.
                    InitializeCommand(strDbType)
                    ' tran_id is both written to the row and, under LOANADVANCE_MODIFY, used to
                    ' find rows, so it links the payment lines of one transaction.
                    AddParameter("@tran_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("tran_id"))
                    ' tran_date and ded_start are DateTime values.
                    AddParameter("@tran_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("tran_date"))
                    ' amount, installment and tot_installment are Decimal, while receipt_amt and
                    ' pending_amt are Ints.
                    AddParameter("@amount", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("amount"))
                    AddParameter("@installment", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("installment"))
                    AddParameter("@tot_installment", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("tot_installment"))
                    AddParameter("@receipt_amt", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("receipt_amt"))
                    AddParameter("@pending_amt", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("pending_amt"))
                    AddParameter("@ded_start", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("ded_start"))
                    AddParameter("@tag_type", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("tag_type"))
                    ' approval_id is an Int.
                    AddParameter("@approval_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("approval_id"))
                    ' mdate and muser come from the row.
                    AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("mdate"))
                    AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("muser"))
                    ' This condition must stay in step with the one that chose the SQL text above.
                    ' The two extra parameters are added only when the loan text names them.
                    If strMasterTag.ToUpper = "LOANPAYMENT" Then
                        ' loan_type_id is an Int.
                        AddParameter("@loan_type_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("loan_type_id"))
                        ' interest_rate is Decimal, so a rate such as 10.5 keeps its fraction.
                        AddParameter("@interest_rate", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("interest_rate"))
                    End If
                    ' interest_amt is Decimal and written for both tags.
                    AddParameter("@interest_amt", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("interest_amt"))
                    ' amt_receivable is not derived here. An amount of 10000 with interest_amt
                    ' 1200 is stored beside whatever amt_receivable the row holds, such as 11200.
                    AddParameter("@amt_receivable", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("amt_receivable"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                    ' emp_id and sno find the single payment row to update, and they are added
                    ' after the values they guard.
                    AddParameter("@emp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("emp_id"))
                    AddParameter("@sno", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("sno"))
                ElseIf strMasterTag.ToUpper = "EMP_KYC" Then
                    ' The row is found by emp_id alone. If an employee has more than one emp_Kyc
                    ' row, all of them receive these document values.
                    SQL = "update emp_Kyc set doc_type=@doc_type,doc_no=@doc_no,name_on_doc=@name_on_doc,ifsc_kyc=@ifsc_kyc,expiry_dt=@expiry_dt,edu_qual=@edu_qual,is_handicap=@is_handicap,handicap_type=@handicap_type,is_intl_wrkr=@is_intl_wrkr,doc_image=@doc_image where emp_id=@emp_id "
                    InitializeCommand(strDbType)
                    ' emp_id is the only filter.
                    AddParameter("@emp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("emp_id"))
                    ' doc_type, doc_no, name_on_doc and ifsc_kyc are each text of size 50.
                    AddParameter("@doc_type", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("doc_type"))
                    AddParameter("@doc_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("doc_no"))
                    AddParameter("@name_on_doc", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("name_on_doc"))
                    AddParameter("@ifsc_kyc", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("ifsc_kyc"))
                    ' expiry_dt is a DateTime.
                    AddParameter("@expiry_dt", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("expiry_dt"))
                    ' edu_qual and handicap_type are text of size 50.
                    AddParameter("@edu_qual", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("edu_qual"))
                    ' is_handicap and is_intl_wrkr are Bit.
                    AddParameter("@is_handicap", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0).Item("is_handicap"))
                    AddParameter("@handicap_type", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("handicap_type"))
                    AddParameter("@is_intl_wrkr", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0).Item("is_intl_wrkr"))
                    ' The document image is sent as binary (VarBinary) from the row's doc_image
                    ' column.
                    AddParameter("@doc_image", SqlDbType.VarBinary, -1, Master.Tables("Master_info").Rows(0).Item("doc_image"))
                ElseIf strMasterTag.ToUpper = "FIN_YEAR" Then
                    ' The financial year is found by id, which is added after the values it
                    ' updates. Binding is by name, so the position of @id does not matter.
                    SQL = "Update finance_year Set  year_name=@year_name,start_date=@start_date,end_date=@end_date,tag_type=@tag_type,remarks=@remarks,is_active=@is_active,mdate=@mdate ,muser=@muser,assessment_year=@assessment_year where id=@id"
                    ' The SQL text has ten placeholders, and the ten parameters below fill them.
                    InitializeCommand(strDbType)
                    ' year_name is text of size 100.
                    AddParameter("@year_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("year_name"))
                    ' start_date and end_date are DateTime values. No ordering between them is
                    ' checked here.
                    AddParameter("@start_date", SqlDbType.DateTime, 50, Master.Tables("Master_info").Rows(0).Item("start_date"))
                    AddParameter("@end_date", SqlDbType.DateTime, 50, Master.Tables("Master_info").Rows(0).Item("end_date"))
                    ' tag_type is text of size 80.
                    AddParameter("@tag_type", SqlDbType.NVarChar, 80, Master.Tables("Master_info").Rows(0).Item("tag_type"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("remarks"))
                    ' is_active is Bit, and mdate and muser come from the row.
                    AddParameter("@is_active", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0).Item("is_active"))
                    AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("mdate"))
                    AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("muser"))
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    ' assessment_year is text of size 100 and is added after @id.
                    AddParameter("@assessment_year", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("assessment_year"))
                ElseIf strMasterTag.ToUpper = "TDS_SLAB" Then
                    ' A tax slab is found by id. Here too @id is added last.
                    SQL = "Update slab_master_tds set disp_pos=@disp_pos,date_apply=@date_apply,fin_year=@fin_year,tax_category=@tax_category,min_amt=@min_amt,max_amt=@max_amt,tax_rate=@tax_rate,base_tax_amt=@base_tax_amt,sur_exampt_rate=@sur_exampt_rate,sur_rate=@sur_rate,edu_cess_rate=@edu_cess_rate,add_Cess_Rate=@add_Cess_Rate,for_next_base=@for_next_base,is_active=@is_active,mdate=@mdate,muser=@muser where id=@id"
                    ' The SQL text has seventeen placeholders, matched by the seventeen parameters
                    ' below.
                    InitializeCommand(strDbType)
                    ' disp_pos is an Int.
                    AddParameter("@disp_pos", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("disp_pos"))
                    ' date_apply is a DateTime.
                    AddParameter("@date_apply", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("date_apply"))
                    ' fin_year is an Int here, as in the SAVING_INVESTMENT and PERQUSITIS_MST
                    ' branches.
                    AddParameter("@fin_year", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("fin_year"))
                    AddParameter("@tax_category", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("tax_category"))
                    ' min_amt and max_amt are Decimal. A slab from 250000 to 500000 is stored as
                    ' given, with no check that min_amt is below max_amt.
                    AddParameter("@min_amt", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("min_amt"))
                    AddParameter("@max_amt", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("max_amt"))
                    ' The rate and base fields that follow are all Decimal.
                    AddParameter("@tax_rate", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("tax_rate"))
                    AddParameter("@base_tax_amt", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("base_tax_amt"))
                    AddParameter("@sur_exampt_rate", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("sur_exampt_rate"))
                    AddParameter("@sur_rate", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("sur_rate"))
                    AddParameter("@edu_cess_rate", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("edu_cess_rate"))
                    AddParameter("@add_Cess_Rate", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("add_Cess_Rate"))
                    AddParameter("@for_next_base", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("for_next_base"))
                    ' is_active is Bit, and mdate and muser come from the row.
                    AddParameter("@is_active", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0).Item("is_active"))
                    AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("mdate"))
                    AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("muser"))
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                ElseIf strMasterTag.ToUpper = "SAVING_INVESTMENT" Then
                    ' The record is found by id and fin_year together, so the same id can exist
                    ' once per financial year.
                    SQL = "update TdsSectionMst set p_id=@p_id,Level=@Level,alw_nature=@alw_nature,SecName=@SecName,MinLimit=@MinLimit,MaxLimit=@MaxLimit,MinCacMode=@MinCacMode,MaxCacMode=@MaxCacMode,LeastMost=@LeastMost,disp_pos=@disp_pos,parent_type=@parent_type,section_no=@section_no where id=@id and fin_year=@fin_year"
                    InitializeCommand(strDbType)
                    ' fin_year is bound here and used only in the match, not among the values
                    ' written.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    ' p_id is text of size 100, not an Int.
                    AddParameter("@p_id", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("p_id"))
                    ' @Level reads the column "level". DataRow lookup by column name ignores case,
                    ' so a column named Level is found.
                    AddParameter("@Level", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("level"))
                    AddParameter("@fin_year", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("fin_year"))
                    ' alw_nature and SecName are text of size 100.
                    AddParameter("@alw_nature", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("alw_nature"))
                    AddParameter("@SecName", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("SecName"))
                    ' MinLimit and MaxLimit are Decimal.
                    AddParameter("@MinLimit", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("MinLimit"))
                    AddParameter("@MaxLimit", SqlDbType.Decimal, 32, Master.Tables("Master_info").Rows(0).Item("MaxLimit"))
                    ' MinCacMode, MaxCacMode and LeastMost are text of size 100.
                    AddParameter("@MinCacMode", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("MinCacMode"))
                    AddParameter("@MaxCacMode", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("MaxCacMode"))
                    AddParameter("@LeastMost", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("LeastMost"))
                    ' disp_pos is an Int here.
                    AddParameter("@disp_pos", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("disp_pos"))
                    ' parent_type and section_no are text of size 100.
                    AddParameter("@parent_type", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("parent_type"))
                    AddParameter("@section_no", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("section_no"))
                ElseIf strMasterTag.ToUpper = "PERQUSITIS_MST" Then
                    ' Perquisites are found by id alone, and Fin_year is one of the values
                    ' written.
                    SQL = "Update Perquisites_Mst set Fin_year=@Fin_year,Grp_name=@Grp_name,PerkName=@PerkName,Calctype=@Calctype,Rate=@Rate,Formula=@Formula,disp_pos=@disp_pos where id=@id"
                    InitializeCommand(strDbType)
                    ' The perquisite row is chosen by @id alone.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    ' fin_year is an Int.
                    AddParameter("@fin_year", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("fin_year"))
                    ' Grp_name is sized 100 and PerkName 200.
                    AddParameter("@Grp_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("Grp_name"))
                    AddParameter("@PerkName", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("PerkName"))
                    ' Calctype and Formula are text of size 50.
                    AddParameter("@Calctype", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("Calctype"))
                    ' Rate is Decimal.
                    AddParameter("@Rate", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("Rate"))
                    AddParameter("@Formula", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("Formula"))
                    ' disp_pos is bound as NVarChar here, although other branches bind disp_pos as
                    ' an Int.
                    AddParameter("@disp_pos", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("disp_pos"))
                ElseIf strMasterTag.ToUpper = "CALC_MONTH" Then
                    ' The calculation month record keeps the attendance month and two flags,
                    ' isCalcMonth and IsCalcSalary. The parameter @isCalcSalary is read from the
                    ' row column isCalcSalary.
                    SQL = "update calc_month set att_month=@att_month,isCalcMonth=@isCalcMonth,muser=@muser,mdate=@mdate,IsCalcSalary=@isCalcSalary where id=@id"
                    InitializeCommand(strDbType)
                    ' The calculation month row is chosen by @id alone.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    ' att_month is a DateTime.
                    AddParameter("@att_month", SqlDbType.DateTime, 50, Master.Tables("Master_info").Rows(0).Item("att_month"))
                    ' isCalcMonth and isCalcSalary are Bit.
                    AddParameter("@isCalcMonth", SqlDbType.Bit, 50, Master.Tables("Master_info").Rows(0).Item("isCalcMonth"))
                    AddParameter("@muser", SqlDbType.Int, 50, Master.Tables("Master_info").Rows(0).Item("muser"))
                    ' mdate and muser come from the row.
                    AddParameter("@mdate", SqlDbType.DateTime, 10, Master.Tables("Master_info").Rows(0).Item("mdate"))
                    AddParameter("@isCalcSalary", SqlDbType.Bit, 50, Master.Tables("Master_info").Rows(0).Item("isCalcSalary"))
                ElseIf strMasterTag.ToUpper = "LEAVE_ENCASHMENT" Or strMasterTag.ToUpper = "COMPOFF_ENCASH" Then
                    ' The encashment entry and the leave balance are updated in one text. The
                    ' balance gets the earlier encashed days back and then loses the new count.
                    ' For example, a balance of 12 with pre_taken 4 and encash_days 5 becomes 12 +
                    ' 4 - 5 = 11. The balance row is matched by employee_id against the @emp_id
                    ' value, together with the same leave id and group written to the entry.
                    SQL = "update leave_encash_entry set emp_id=@emp_id,leave_group=@leave_group,leave_id=@leave_id,for_year=@for_year,att_month=@att_month,encash_days=@encash_days,approval_id=@approval_id,remarks=@remarks,mdate=@mdate,muser=@muser  where sno_id=@sno_id" & _
                          " update emp_leave set balance=((balance + @pre_taken) - @encash_days) where employee_id=@emp_id and leave_id=@leave_id and leave_group=@leave_group"
                    ' Both statements share this one parameter list, as in LEAVE_ENTRY.
                    InitializeCommand(strDbType)
                    ' sno_id picks the encashment entry. emp_id, leave_id and leave_group pick the
                    ' balance row.
                    AddParameter("@sno_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("sno_id"))
                    ' emp_id is written to the entry and also matched against employee_id in the
                    ' balance statement.
                    AddParameter("@emp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("emp_id"))
                    ' leave_group and leave_id are written to the entry and also used to select
                    ' the balance row.
                    AddParameter("@leave_group", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("leave_group"))
                    AddParameter("@leave_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("leave_id"))
                    ' att_month is a DateTime.
                    AddParameter("@att_month", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("att_month"))
                    ' encash_days is Decimal, so 1.5 days can be carried. The same value is
                    ' written to the entry and removed from the balance.
                    AddParameter("@encash_days", SqlDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("encash_days"))
                    ' approval_id is an Int, and remarks is text of size 100.
                    AddParameter("@approval_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("approval_id"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("remarks"))
                    ' for_year is bound as a DateTime, not as an Int.
                    AddParameter("@for_year", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("for_year"))
                    ' pre_taken is Decimal and is used only in the balance statement.
                    AddParameter("@pre_taken", SqlDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("pre_taken"))
                    ' mdate and muser come from the row.
                    AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("mdate"))
                    AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("muser"))
                ElseIf strMasterTag.ToUpper = "COMPOFF_ENTRY" Then
                    ' This is the same two-step pattern as LEAVE_ENTRY, here with a semicolon
                    ' between the statements. The balance becomes balance + pre_taken - taken. The
                    ' balance row is found by employee, leave id and leave group, while the entry
                    ' itself is found by @id alone.
                    SQL = "update emp_leave_entry set employee_id=@employee_id,leave_id=@leave_id,leave_from=@leave_from,leave_till=@leave_till,leave_status=@leave_status,taken=@taken,is_approved=@is_approved, approval_id=@approval_id,reason=@reason,remarks=@remarks,start_time=@start_time,end_time=@end_time,Backup_emp= @backupemp_Id where id=@id; " & _
                          "update emp_leave set balance=((balance + @pre_taken) - @taken) where employee_id=@employee_id and leave_id=@leave_id and leave_group=@leave_group"
                    ' The two statements share this one parameter list.
                    InitializeCommand(strDbType)
                    ' employee_id, leave_id and leave_group are used both for the entry's new
                    ' values and for the balance row.
                    AddParameter("@employee_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                    ' leave_group appears only in the balance statement's WHERE clause. The
                    ' entry's SET list does not write it.
                    AddParameter("@leave_group", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("leave_group"))
                    AddParameter("@leave_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("leave_id"))
                    ' leave_from and leave_till are DateTime values.
                    AddParameter("@leave_from", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("leave_from"))
                    AddParameter("@leave_till", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("leave_till"))
                    ' leave_status is text of size 20.
                    AddParameter("@leave_status", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("leave_status"))
                    ' taken is Decimal and feeds both statements.
                    AddParameter("@taken", SqlDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("taken"))
                    ' is_approved is a word flag of size 3.
                    AddParameter("@is_approved", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("is_approved"))
                    AddParameter("@approval_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("approval_id"))
                    ' pre_taken is Decimal and is used only in the balance statement.
                    AddParameter("@pre_taken", SqlDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("pre_taken"))
                    ' reason and remarks are text of size 100.
                    AddParameter("@reason", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("reason"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("remarks"))
                    AddParameter("@Tran_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("Tran_id"))
                    ' start_time and end_time are DateTime values.
                    AddParameter("@start_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("start_time"))
                    AddParameter("@end_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("end_time"))
                    ' Here the backup employee is bound as text from "backupemp_Id" and written to
                    ' Backup_emp. In LEAVE_ENTRY the same column is bound as Int.
                    AddParameter("@backupemp_Id", SqlDbType.NVarChar, 16, Master.Tables("Master_info").Rows(0).Item("backupemp_Id"))
                    ' @id is added last and is the only filter for the entry.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                End If
            Else
                ' Outside SQL Server, only "ACCESS", matched without regard to case, takes the
                ' Access path. Every other value goes to the Oracle helper.
                If strDbType.ToUpper = "ACCESS" Then
                    ' SHIFTBREAK is tested first on the Access path, before any other tag.
                    If strMasterTag.ToUpper = "SHIFTBREAK" Then
                        ' SHIFTBREAK on Access returns the helper's result directly and never
                        ' reaches ExecuteStoredProcedure at the end.
                        Return DalModuleFunction.InsertShiftBreak(DalModuleFunction.strConstring, Master, strDbType)
                    Else
                        ' For all other Access tags the helper runs first. Only then, for the
                        ' three tags tested below, is the arrQuery list sent.
                        UpdateMaster_Access(Master, strDbType)
                        ' These three tags return here with the result of AddMaster_Multiple, so
                        ' they skip the shared execute at the end. On SQL Server the two leave
                        ' tags send two statements in one text. On Access these tags end with the
                        ' arrQuery list instead.
                        If strMasterTag.ToUpper = "LEAVE_ENTRY" Or strMasterTag.ToUpper = "EMPMST" Or strMasterTag.ToUpper = "COMPOFF_ENTRY" Then
                            ' blnResult holds the outcome of AddMaster_Multiple.
                            Dim blnResult As Boolean
                            ' arrQuery is a class member that this method does not assign. It
                            ' holds whatever UpdateMaster_Access or earlier code left in it.
                            blnResult = DalModuleFunction.AddMaster_Multiple(DalModuleFunction.strConstring, arrQuery, strDbType)
                            ' Returning here skips the shared ExecuteStoredProcedure at the end.
                            Return blnResult
                        End If
                    End If
                Else
                    ' Any database type other than SQL or ACCESS is handed to the Oracle helper,
                    ' and then it falls through to the shared execute below.
                    UpdateMaster_Oracle(Master, strDbType)
                End If
            End If
            ' This is the shared exit for every SQL Server tag and for the Access and Oracle paths
            ' that did not return earlier. The Boolean returned is whatever ExecuteStoredProcedure
            ' reports.
            Return ExecuteStoredProcedure(strDbType)
        Catch ex As Exception
            ' Every failure reaches the caller as a plain System.Exception with the original
            ' message. Callers therefore cannot catch a SqlException, OleDbException or
            ' OracleException by type.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
