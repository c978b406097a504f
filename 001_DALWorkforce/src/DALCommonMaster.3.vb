' Builds one insert (or, for leave entries, an insert plus a balance update) for a chosen kind of
' master or transaction record, taking every value from the first row of the DataSet table
' "Master_info". The upper-cased value of the shared field strMasterTag picks the branch, so
' callers must set it before calling. Each branch stores the statement text in the shared SQL
' field, calls InitializeCommand with the database type and then binds values through
' AddParameter. Nothing here executes the statement; it only prepares SQL and parameters, or
' queues commands in arrQuery. Any exception is rethrown as a new Exception.
Partial Public Class DalCommonMaster
    Inherits DALBase

#Region "Add Methods"

    ''' <summary>
    ''' Master must hold a table named "Master_info" whose row 0 has a column for every value the
    ''' chosen branch reads, and strDbtype is handed unchanged to every InitializeCommand call. Only
    ''' row 0 is used, so a DataSet with several rows still produces a single record. If
    ''' strMasterTag matches no branch, the method returns without touching SQL or any command and
    ''' raises nothing.
    ''' </summary>
    Private Sub AddMaster_Access(ByVal Master As DataSet, ByVal strDbtype As String)
        ' Everything in the body can fail on bad input. A missing "Master_info" table, an empty
        ' Rows collection, a missing column name or a Nothing strMasterTag all throw inside this
        ' block, and each is rethrown by the Catch at the end.
        Try
            ' The tag is compared after ToUpper, so "empmst" and "EmpMst" pick the same branch.
            ' Calling ToUpper on a Nothing strMasterTag throws a NullReferenceException before any
            ' branch runs. The branches are tested in order and only the first match runs, so
            ' adding a duplicate tag further down would leave that later branch unreachable.
            If strMasterTag.ToUpper = "EMPMST" Then
                ' The employee insert names placeholders such as @employee_id. Under OleDb these
                ' are matched by position, not by name, so the AddParameter calls below must
                ' follow the placeholder order exactly. Four of the values are literals in the SQL
                ' rather than parameters: deleted is 0, del_time is '1900-01-01' and del_by is 0.
                ' Every new employee therefore starts with those fixed values whatever the DataSet
                ' holds.
                SQL = "INSERT INTO employees (employee_id,employee_code,employee_fname,employee_lname,gender,comp_id,branch_id,department_id,designation_id," _
                    & "grade_id,category_id,birth_date,join_date,confirm_date,resig_date,left_date  ,retire_date  ,birth_Place ,card_no ,EmployeeRFIDNumber  " _
                    & ",employment_type ,EmployeeDevicePassword,EmployeeDeviceGroup,father_fname ,father_lname,monther_fname ,monther_lname ,res_address1," _
                    & "res_address2,res_country_id,res_state_id,res_city_id, res_pincode,per_address1,per_address2,per_country_id,per_state_id ,per_city_id" _
                    & " ,per_pincode ,res_phone_no,res_mobile_no,email,bloodgroup,physical_status,extension_no,login_name,login_password,holiday_group " _
                    & ",leave_group,paygroup_id,shift_groupid,ot_alwd,ot_grp_id,bonus_alwd,bonus_grp_id,shift_roasterid,marital_status,nationality," _
                    & "religion,Social_Status,machine_no,bank_account,bank_name,bank_branch_name,code_ifsc,reason_resign,pf_alwd,pf_no,esi_alwd," _
                    & "esi_no,Marriage_Date,Emergency_No,spouse_fname,spouse_Lname,passport_no,passport_valid_dt,drive_licence_no, drive_licence_date,drive_badge_Number " _
                    & ",drive_badge_exp_date  ,Election_card_number ,Emp_Height_cms ,Emp_identy_mark ,Emp_DoctorName,Emp_lwf_number,Total_child ,Total_child_studying,shift_id,dev_admin,is_active,allowed_location,mode_of_payment,autoshift_alwd,Compoff_alwd,deleted,del_time,del_by,probation_month,aadhar_no,pan_no)" _
                    & " values (@employee_id,@employee_code,@employee_fname,@employee_lname ,@gender,@comp_id,@branch_id,@department_id,@designation_id," _
                    & "@grade_id,@category_id,@birth_date,@join_date,@confirm_date,@resig_date,@left_date,@retire_date,@birth_Place ,@card_no ,@EmployeeRFIDNumber," _
                    & "@employment_type,@EmployeeDevicePassword,@EmployeeDeviceGroup,@father_fname ,@father_lname,@monther_fname ,@monther_lname ,@res_address1," _
                    & "@res_address2,@res_country_id,@res_state_id,@res_city_id,@res_pincode,@per_address1,@per_address2,@per_country_id,@per_state_id ,@per_city_id ," _
                    & "@per_pincode ,@res_phone_no,@res_mobile_no,@email,@bloodgroup,@physical_status,@extension_no,@login_name,@login_password,@holiday_group ," _
                    & "@leave_group,@paygroup_id,@shift_groupid,@ot_alwd,@ot_grp_id,@bonus_alwd,@bonus_grp_id,@shift_roasterid,@marital_status,@nationality," _
                    & "@religion,@Social_Status,@machine_no,@bank_account,@bank_name,@bank_branch_name,@code_ifsc,@reason_resign,@pf_alwd,@pf_no,@esi_alwd," _
                    & "@esi_no,@Marriage_Date,@Emergency_No,@spouse_fname,@spouse_Lname,@passport_no,@passport_valid_dt,@drive_licence_no,@drive_licence_date," _
                    & "@drive_badge_Number ,@drive_badge_exp_date  ,@Election_card_number ,@Emp_Height_cms ,@Emp_identy_mark ,@Emp_DoctorName,@Emp_lwf_number,@Total_child,@Total_child_studying,@shift_id,@dev_admin,@is_active,@allowed_location,@mode_of_payment,@autoshift_alwd,@Compoff_alwd,0,'1900-01-01',0,@probation_month,@aadhar_no,@pan_no)"

                ' SQL is assigned before InitializeCommand in every branch. Keep that order when
                ' adding a branch, so that the command is initialised only after the statement
                ' text is in place.
                InitializeCommand(strDbtype)
                ' Each value is read straight from the row cell, so a null cell arrives as
                ' DBNull.Value and is handed to AddParameter as it is. The second argument sets
                ' the OleDb type the value is sent as, and the third is the size passed with it.
                AddParameter("@employee_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                AddParameter("@employee_code", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("employee_code"))
                AddParameter("@employee_fname", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("employee_fname"))
                AddParameter("@employee_lname", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("employee_lname"))
                AddParameter("@gender", OleDb.OleDbType.Char, 10, Master.Tables("Master_info").Rows(0).Item("gender"))
                AddParameter("@comp_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("comp_id"))
                AddParameter("@branch_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("branch_id"))
                AddParameter("@department_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("department_id"))
                AddParameter("@designation_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("designation_id"))
                AddParameter("@grade_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("grade_id"))
                AddParameter("@category_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("category_id"))
                ' The date columns from birth_date to retire_date are bound as OleDbType.Date with
                ' size 16. The cell must hold something convertible to a date, or DBNull for an
                ' empty date.
                AddParameter("@birth_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("birth_date"))
                AddParameter("@join_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("join_date"))
                AddParameter("@confirm_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("confirm_date"))
                AddParameter("@resig_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("resig_date"))
                AddParameter("@left_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("left_date"))
                AddParameter("@retire_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("retire_date"))
                ' The text columns use OleDbType.Char with sizes between 10 and 300 in this
                ' branch. A longer value than the column allows is not shortened here, so it is
                ' left to the provider or database to deal with.
                AddParameter("@birth_Place", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("birth_Place"))
                AddParameter("@card_no", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("card_no"))
                AddParameter("@EmployeeRFIDNumber", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("EmployeeRFIDNumber"))
                AddParameter("@employment_type", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("employment_type"))
                AddParameter("@EmployeeDevicePassword", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("EmployeeDevicePassword"))
                AddParameter("@EmployeeDeviceGroup", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("EmployeeDeviceGroup"))
                AddParameter("@father_fname", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("father_fname"))
                AddParameter("@father_lname", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("father_lname"))
                AddParameter("@monther_fname", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("monther_fname"))
                AddParameter("@monther_lname", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("monther_lname"))
                ' The resident address group (res_address1 to res_pincode) and the permanent group
                ' (per_address1 to per_pincode) are bound with the same types and sizes. They are
                ' read as separate cells, so copying one address into the other must happen in the
                ' caller's row.
                AddParameter("@res_address1", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("res_address1"))
                AddParameter("@res_address2", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("res_address2"))
                AddParameter("@res_country_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("res_country_id"))
                AddParameter("@res_state_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("res_state_id"))
                AddParameter("@res_city_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("res_city_id"))
                ' The pincode columns are the only ones in this branch bound as VarChar rather
                ' than Char. They keep their own size of 20.
                AddParameter("@res_pincode", OleDb.OleDbType.VarChar, 20, Master.Tables("Master_info").Rows(0).Item("res_pincode"))
                AddParameter("@per_address1", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("per_address1"))
                AddParameter("@per_address2", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("per_address2"))
                AddParameter("@per_country_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("per_country_id"))
                AddParameter("@per_state_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("per_state_id"))
                AddParameter("@per_city_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("per_city_id"))
                AddParameter("@per_pincode", OleDb.OleDbType.VarChar, 20, Master.Tables("Master_info").Rows(0).Item("per_pincode"))
                AddParameter("@res_phone_no", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("res_phone_no"))
                AddParameter("@res_mobile_no", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("res_mobile_no"))
                AddParameter("@email", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("email"))
                ' bloodgroup, like nationality, religion and Social_Status below, is bound as an
                ' integer id rather than text. The row must therefore carry the numeric key, not a
                ' display name.
                AddParameter("@bloodgroup", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("bloodgroup"))
                AddParameter("@physical_status", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("physical_status"))
                AddParameter("@extension_no", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("extension_no"))
                AddParameter("@login_name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("login_name"))
                ' login_password is taken from the row as given and bound as plain Char of size
                ' 50. No transformation of the value happens in this method.
                AddParameter("@login_password", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("login_password"))
                AddParameter("@holiday_group", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("holiday_group"))
                AddParameter("@leave_group", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("leave_group"))
                AddParameter("@paygroup_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("paygroup_id"))
                AddParameter("@shift_groupid", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("shift_groupid"))
                ' The *_alwd flags (ot_alwd, bonus_alwd, pf_alwd, esi_alwd, autoshift_alwd) are
                ' bound as Char of size 3. This matches values such as "No", which this branch
                ' also writes for Compoff_alwd.
                AddParameter("@ot_alwd", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("ot_alwd"))
                AddParameter("@ot_grp_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("ot_grp_id"))
                AddParameter("@bonus_alwd", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("bonus_alwd"))
                AddParameter("@bonus_grp_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("bonus_grp_id"))
                AddParameter("@shift_roasterid", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("shift_roasterid"))
                AddParameter("@marital_status", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("marital_status"))
                AddParameter("@nationality", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("nationality"))
                AddParameter("@religion", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("religion"))
                AddParameter("@Social_Status", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("Social_Status"))
                AddParameter("@machine_no", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("machine_no"))
                AddParameter("@bank_account", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("bank_account"))
                AddParameter("@bank_name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("bank_name"))
                AddParameter("@bank_branch_name", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("bank_branch_name"))
                AddParameter("@code_ifsc", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("code_ifsc"))
                AddParameter("@reason_resign", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("reason_resign"))
                AddParameter("@pf_alwd", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("pf_alwd"))
                AddParameter("@pf_no", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("pf_no"))
                AddParameter("@esi_alwd", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("esi_alwd"))
                AddParameter("@esi_no", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("esi_no"))
                AddParameter("@Marriage_Date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("Marriage_Date"))
                AddParameter("@Emergency_No", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("Emergency_No"))
                AddParameter("@spouse_fname", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("spouse_fname"))
                AddParameter("@spouse_Lname", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("spouse_Lname"))
                AddParameter("@passport_no", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("passport_no"))
                AddParameter("@passport_valid_dt", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("passport_valid_dt"))
                AddParameter("@drive_licence_no", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("drive_licence_no"))
                AddParameter("@drive_licence_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("drive_licence_date"))
                AddParameter("@drive_badge_Number", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("drive_badge_Number"))
                AddParameter("@drive_badge_exp_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("drive_badge_exp_date"))
                AddParameter("@Election_card_number", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("Election_card_number"))
                ' Emp_Height_cms is the only Decimal parameter in the employee insert. A
                ' fractional height such as 172.5 is therefore kept rather than truncated to an
                ' integer by the binding type.
                AddParameter("@Emp_Height_cms", OleDb.OleDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("Emp_Height_cms"))
                AddParameter("@Emp_identy_mark", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("Emp_identy_mark"))
                AddParameter("@Emp_DoctorName", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("Emp_DoctorName"))
                AddParameter("@Emp_lwf_number", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("Emp_lwf_number"))
                AddParameter("@Total_child", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("Total_child"))
                AddParameter("@Total_child_studying", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("Total_child_studying"))
                AddParameter("@shift_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("shift_id"))
                AddParameter("@dev_admin", OleDb.OleDbType.Char, 10, Master.Tables("Master_info").Rows(0).Item("dev_admin"))
                ' is_active is bound as an Integer taken from the row. The insert has no default
                ' of its own for it, so the caller decides whether the new employee starts active.
                AddParameter("@is_active", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("is_active"))
                ' allowed_location has the widest text size in this branch at 300. It is taken
                ' from the row like the other text cells.
                AddParameter("@allowed_location", OleDb.OleDbType.Char, 300, Master.Tables("Master_info").Rows(0).Item("allowed_location"))
                AddParameter("@mode_of_payment", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("mode_of_payment"))
                AddParameter("@autoshift_alwd", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("autoshift_alwd"))
                ' Compoff_alwd is not read from the row: every employee inserted here gets the
                ' literal "No". Any Compoff_alwd column in Master_info is ignored by this branch.
                AddParameter("@Compoff_alwd", OleDb.OleDbType.Char, 3, "No")

                ' probation_month, aadhar_no and pan_no come after the literal deleted, del_time
                ' and del_by values in the VALUES list. Positionally they are still the next three
                ' placeholders, so they are bound last, in this order.
                AddParameter("@probation_month", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("probation_month"))
                AddParameter("@aadhar_no", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("aadhar_no"))
                AddParameter("@pan_no", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("pan_no"))

            ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "GRADE" _
                Or strMasterTag.ToUpper = "QUALIFICATION" Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" _
                Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "ROLE" Or strMasterTag.ToUpper = "RELATIONSHIP" Then
                ' Twelve tags share the table emp_common_master and fill its eight columns
                ' positionally through "?" placeholders. The tag_type column is taken from the
                ' row, not from strMasterTag. The caller's row must carry the matching type, or
                ' the record would be filed under whatever tag_type it holds.
                SQL = "insert into emp_common_master (id,name,tag_type,remarks,disp_name,without_pay,is_maternity,leave_tag_id) values (?,?,?,?,?,?,?,?)"
                InitializeCommand(strDbtype)
                ' With "?" placeholders the names given to AddParameter carry no meaning for
                ' binding; only the order of the calls does. Here that order is id, name,
                ' tag_type, remarks, disp_name, without_pay, is_maternity, leave_tag_id.
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                AddParameter("@name", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("name"))
                AddParameter("@tag_type", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("tag_type"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                AddParameter("@disp_name", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("disp_name"))
                ' without_pay, is_maternity and leave_tag_id are bound for every tag of this
                ' group, not only for LEAVETYPE. The row must still contain these three columns,
                ' even for a department or a grade, or Item throws.
                AddParameter("@without_pay", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("without_pay"))
                AddParameter("@is_maternity", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("is_maternity"))
                AddParameter("@leave_tag_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("leave_tag_id"))

            ElseIf strMasterTag.ToUpper = "BRANCH" Then
                ' The branch insert binds 26 values to 26 "?" placeholders. Adding a column means
                ' adding both a placeholder and an AddParameter call at the same position.
                SQL = "insert into branch_master (id,name,addressL1,addressL2,country_id,state_id,city_id,pin_code,branch_phoneno,branch_mobileno,branch_email,remarks,auto_series,prefix,suffix,start_no,numeric_width,pad_char,pf_alwd,pf_no,pf_startfrom,pf_office,esic_alwd,esic_no,esic_startfrom,esic_office) values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                AddParameter("@name", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("name"))
                AddParameter("@addressL1", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("addressL1"))
                AddParameter("@addressL2", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("addressL2"))
                AddParameter("@country_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("country_id"))
                AddParameter("@state_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("state_id"))
                AddParameter("@city_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("city_id"))
                AddParameter("@pin_code", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("pin_code"))
                AddParameter("@branch_phoneno", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("branch_phoneno"))
                AddParameter("@branch_mobileno", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("branch_mobileno"))
                AddParameter("@branch_email", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("branch_email"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                ' auto_series, prefix, suffix, start_no, numeric_width and pad_char are stored
                ' exactly as the row gives them. Nothing here derives one from another.
                AddParameter("@auto_series", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("auto_series"))
                AddParameter("@prefix", OleDb.OleDbType.Char, 10, Master.Tables("Master_info").Rows(0).Item("prefix"))
                AddParameter("@suffix", OleDb.OleDbType.Char, 10, Master.Tables("Master_info").Rows(0).Item("suffix"))
                ' start_no and numeric_width are bound as Integer with size 16, whereas other
                ' integers in this method use 32. The value type sent is the same either way; only
                ' the size argument differs.
                AddParameter("@start_no", OleDb.OleDbType.Integer, 16, Master.Tables("Master_info").Rows(0).Item("start_no"))
                AddParameter("@numeric_width", OleDb.OleDbType.Integer, 16, Master.Tables("Master_info").Rows(0).Item("numeric_width"))
                ' pad_char is bound as Char of size 1, so the row is expected to hold a single
                ' character.
                AddParameter("@pad_char", OleDb.OleDbType.Char, 1, Master.Tables("Master_info").Rows(0).Item("pad_char"))
                AddParameter("@pf_alwd", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("pf_alwd"))
                AddParameter("@pf_no", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("pf_no"))
                ' pf_startfrom and esic_startfrom are the only dates in this insert. They are
                ' bound as Date, and DBNull passes through when the row leaves them empty.
                AddParameter("@pf_startfrom", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("pf_startfrom"))
                AddParameter("@pf_office", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("pf_office"))
                AddParameter("@esic_alwd", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("esic_alwd"))
                AddParameter("@esic_no", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("esic_no"))
                AddParameter("@esic_startfrom", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("esic_startfrom"))
                AddParameter("@esic_office", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("esic_office"))

            ElseIf strMasterTag.ToUpper = "COUNTRY" Or strMasterTag.ToUpper = "STATE" Or strMasterTag.ToUpper = "CITY" Then
                ' Countries, states and cities are all rows of country_state_city, told apart by
                ' the tag_type from the row. They are linked through parent_id.
                SQL = "insert into country_state_city (id,name,parent_id,tag_type,remarks, pin_code,std_code) values (@id,@name,@parent_id,@tag_type,@remarks, @pin_code,@std_code)"
                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                AddParameter("@name", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("name"))
                ' parent_id is bound as an Integer from the row; nothing here checks that it
                ' refers to an existing row. What a top-level entry such as a country stores there
                ' depends on the caller's row.
                AddParameter("@parent_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("parent_id"))
                AddParameter("@tag_type", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("tag_type"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                AddParameter("@pin_code", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("pin_code"))
                AddParameter("@std_code", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("std_code"))

            ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                ' The shift insert binds fourteen values in the same order as its column list.
                ' shift_minute and expected_minute are supplied by the caller, not computed from
                ' shift_start and shift_end here.
                SQL = "insert into shift_master (id,name,disp_name,shift_start,shift_end,shift_minute,expected_minute,totalbreak_no,apply_month,shift_status,halfday_end,halfday_minwork,grace_before,grace_after) values (@id,@name,@disp_name,@shift_start,@shift_end,@shift_minute,@expected_minute,@totalbreak_no,@apply_month,@shift_status,@halfday_end,@halfday_minwork,@grace_before,@grace_after)"
                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                AddParameter("@name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("name"))
                AddParameter("@disp_name", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("disp_name"))
                ' shift_start, shift_end and halfday_end are time-of-day values sent as full Date
                ' values. The date part comes along with the time and is stored as given.
                AddParameter("@shift_start", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("shift_start"))
                AddParameter("@shift_end", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("shift_end"))
                AddParameter("@shift_minute", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("shift_minute"))
                AddParameter("@expected_minute", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("expected_minute"))
                AddParameter("@totalbreak_no", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("totalbreak_no"))
                AddParameter("@apply_month", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("apply_month"))
                ' shift_status is bound as a single character, so the row must hold a
                ' one-character code.
                AddParameter("@shift_status", OleDb.OleDbType.Char, 1, Master.Tables("Master_info").Rows(0).Item("shift_status"))
                AddParameter("@halfday_end", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("halfday_end"))
                AddParameter("@halfday_minwork", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("halfday_minwork"))
                ' grace_before and grace_after are plain integers from the row. No unit conversion
                ' happens here, so the caller must supply them in the unit the table uses.
                AddParameter("@grace_before", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("grace_before"))
                AddParameter("@grace_after", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("grace_after"))

            ElseIf strMasterTag.ToUpper = "SHIFTBREAK" Then
                ' A break row is tied to its shift only through shift_id. That shift_id must
                ' already be known when this runs, for example the id used in a preceding
                ' SHIFTMASTER insert.
                SQL = "insert into shiftbreak_dtl (shift_id,name,start_time,end_time,Total_minute,applicable_month) values (@shift_id,@name,@start_time,@end_time,@Total_minute,@applicable_month)"
                InitializeCommand(strDbtype)
                AddParameter("@shift_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("shift_id"))
                AddParameter("@name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("name"))
                ' start_time and end_time are sent as Date values, and Total_minute is taken from
                ' the row rather than computed from them. A caller that changes the times must
                ' update Total_minute as well.
                AddParameter("@start_time", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("start_time"))
                AddParameter("@end_time", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("end_time"))
                AddParameter("@Total_minute", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("Total_minute"))
                AddParameter("@applicable_month", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("applicable_month"))

            ElseIf strMasterTag.ToUpper = "SHIFTGROUP" Then
                ' Shift groups are stored in emp_common_master like the tags in the earlier list,
                ' but only id, name, tag_type and disp_name are written. The remaining columns of
                ' that table get whatever the database supplies for an omitted column.
                SQL = "insert into emp_common_master (id,name,tag_type,disp_name) values (@id,@name,@tag_type,@disp_name)"
                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                AddParameter("@name", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("name"))
                AddParameter("@tag_type", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("tag_type"))
                ' disp_name is sized 20 here, whereas the common-master branch above sizes the
                ' same column at 100.
                AddParameter("@disp_name", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("disp_name"))

            ElseIf strMasterTag.ToUpper = "SHIFTGROUPDTL" Then
                ' Each grp_master_assign row links one group (grp_id) to one member (master_id),
                ' with tag_type and applicable_month. A group of three shifts therefore needs
                ' three calls, one per row.
                SQL = "insert into grp_master_assign (grp_id,master_id,tag_type,applicable_month) values (@grp_id,@master_id,@tag_type,@applicable_month)"
                InitializeCommand(strDbtype)
                AddParameter("@grp_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("grp_id"))
                AddParameter("@master_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("master_id"))
                AddParameter("@tag_type", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("tag_type"))
                ' applicable_month is a full Date value. Which day of the month it holds is up to
                ' the caller's row.
                AddParameter("@applicable_month", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("applicable_month"))

            ElseIf strMasterTag.ToUpper = "EMP_Q" Then
                ' A qualification row belongs to an employee only through employee_id. Several
                ' calls with the same employee_id add several rows.
                SQL = "insert into qualification (employee_id,class_id,college_name,marks_obtained,grade_obtained,passing_year) values (@employee_id,@class_id,@college_name,@marks_obtained,@grade_obtained,@passing_year)"
                InitializeCommand(strDbtype)
                AddParameter("@employee_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                AddParameter("@class_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("class_id"))
                AddParameter("@college_name", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("college_name"))
                ' marks_obtained is bound as Integer, so a fractional mark is sent as an integer.
                AddParameter("@marks_obtained", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("marks_obtained"))
                AddParameter("@grade_obtained", OleDb.OleDbType.Char, 10, Master.Tables("Master_info").Rows(0).Item("grade_obtained"))
                ' passing_year is bound as text (Char 20), not as a date or number, so values such
                ' as a year range can be stored as written.
                AddParameter("@passing_year", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("passing_year"))

            ElseIf strMasterTag.ToUpper = "EMP_E" Then
                ' An experience row is keyed only by employee_id, like the qualification insert.
                ' Each call adds one previous job.
                SQL = "insert into experience (employee_id,previous_company,designation,total_exp,annual_salary,reason_resign) values (@employee_id,@previous_company,@designation,@total_exp,@annual_salary,@reason_resign)"
                InitializeCommand(strDbtype)
                AddParameter("@employee_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                AddParameter("@previous_company", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("previous_company"))
                AddParameter("@designation", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("designation"))
                ' total_exp is a Decimal with size 5, so a value such as 3.5 years keeps its
                ' fraction. annual_salary on the next line is bound as Integer.
                AddParameter("@total_exp", OleDb.OleDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("total_exp"))
                AddParameter("@annual_salary", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("annual_salary"))
                AddParameter("@reason_resign", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("reason_resign"))

            ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then
                ' The roster insert binds eleven values by position to its named placeholders.
                SQL = "insert into roster_master(id,name,category_id,shift_grp_id,pattern_type,start_date,end_date,first_weekly_off,second_weekly_off,on_days,days_status) values(@id,@name,@category_id,@shift_grp_id,@pattern_type,@start_date,@end_date,@first_weekly_off,@second_weekly_off,@on_days,@days_status)"
                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                AddParameter("@name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("name"))
                AddParameter("@category_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("category_id"))
                AddParameter("@shift_grp_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("shift_grp_id"))
                AddParameter("@pattern_type", OleDb.OleDbType.Char, 40, Master.Tables("Master_info").Rows(0).Item("pattern_type"))
                AddParameter("@start_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("start_date"))
                AddParameter("@end_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("end_date"))
                AddParameter("@first_weekly_off", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("first_weekly_off"))
                ' The parameter name here starts with an upper-case S while the placeholder in SQL
                ' is @second_weekly_off. With positional binding only the place of the call
                ' matters. The row column read is "Second_weekly_off", whose lookup by a DataRow
                ' column name is case-insensitive.
                AddParameter("@Second_weekly_off", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("Second_weekly_off"))
                AddParameter("@on_days", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("on_days"))
                ' days_status is text of size 100, read from the row as a single string.
                AddParameter("@days_status", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("days_status"))

            ElseIf strMasterTag.ToUpper = "ROSTERDETAILS" Then
                ' Each roster_tra row ties one date (month_date) of a roster to a shift, with
                ' day_status as an integer and work_status as text. A roster covering 31 days
                ' needs 31 calls. The SHIFT_SCHEDULE branch below copies these rows per employee.
                SQL = "insert into roster_tra(shift_id,roster_id,month_date,day_status,work_status) values(@shift_id,@roster_id,@month_date,@day_status,@work_status)"
                InitializeCommand(strDbtype)
                AddParameter("@shift_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("shift_id"))
                AddParameter("@roster_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("roster_id"))
                AddParameter("@month_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("month_date"))
                AddParameter("@day_status", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("day_status"))
                AddParameter("@work_status", OleDb.OleDbType.Char, 40, Master.Tables("Master_info").Rows(0).Item("work_status"))

            ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then
                ' A leavegroup_master row holds one leave type (leave_id) for one group, so a
                ' group with four leave types is stored as four rows. The id, group_name,
                ' total_alwd and carry-forward settings are taken from the row.
                SQL = "insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,leave_back_color,leave_fore_color) values (@id,@leave_id,@group_name,@total_alwd,@start_month,@carry_forward_alwd,@max_carry_forward,@negative_alwd,@remarks,@leave_back_color,@leave_fore_color)"
                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                AddParameter("@leave_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("leave_id"))
                AddParameter("@group_name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("group_name"))
                AddParameter("@total_alwd", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("total_alwd"))
                ' start_month is a Date from the row. Nothing here restricts it to the first day
                ' of a month.
                AddParameter("@start_month", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("start_month"))
                AddParameter("@carry_forward_alwd", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("carry_forward_alwd"))
                AddParameter("@max_carry_forward", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("max_carry_forward"))
                ' carry_forward_alwd and negative_alwd are three-character flags bound as Char.
                ' max_carry_forward between them is an Integer.
                AddParameter("@negative_alwd", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("negative_alwd"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                AddParameter("@leave_back_color", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("leave_back_color"))
                ' leave_back_color and leave_fore_color are stored as text (sizes 100 and 200).
                ' Their format is whatever the caller puts in the row.
                AddParameter("@leave_fore_color", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0).Item("leave_fore_color"))

            ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then
                ' The row column "date" goes to the table column holding_date through the
                ' placeholder @date.
                SQL = "insert into holiday_master (id,name,holiday_date,category,remarks) values (@id,@name,@date,@category,@remarks)"
                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                AddParameter("@name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("name"))
                ' The cell is read by the name "date", while the database column is holiday_date.
                ' Anything that builds Master_info for holidays must use "date" as the column
                ' name.
                AddParameter("@date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("date"))
                AddParameter("@category", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("category"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
            ElseIf strMasterTag.ToUpper = "HOLIDAYGROUP" Then
                ' A holidaygroup_master row pairs one holiday_id with a group_name. A group of ten
                ' holidays takes ten calls, as with leave groups.
                SQL = "insert into holidaygroup_master (id,holiday_id,group_name,remarks) values (@id,@holiday_id,@group_name,@remarks)"
                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                AddParameter("@holiday_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("holiday_id"))
                AddParameter("@group_name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("group_name"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))

            ElseIf strMasterTag.ToUpper = "CATEGORY" Then
                ' The category insert and the CATEGORY_TRA insert below write the same twelve
                ' columns from the same row columns; only the target table differs. A change to
                ' one column list usually needs the same change in the other.
                SQL = "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off) VALUES (@id,@name,@applicable_date,@rule_id,@disp_pos,@applied,@rule_name,@time_value,@deduct_value,@remarks,@first_weekly_off,@second_weekly_off)"
                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                AddParameter("@name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("name"))
                AddParameter("@applicable_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("applicable_date"))
                AddParameter("@rule_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("rule_id"))
                AddParameter("@disp_pos", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("disp_pos"))
                ' applied is bound as an Integer, unlike the three-character flags elsewhere. The
                ' row must hold a number here.
                AddParameter("@applied", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("applied"))
                AddParameter("@rule_name", OleDb.OleDbType.Char, 300, Master.Tables("Master_info").Rows(0).Item("rule_name"))
                AddParameter("@time_value", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("time_value"))
                ' deduct_value is text of size 30 even though time_value above is an Integer.
                AddParameter("@deduct_value", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("deduct_value"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                AddParameter("@first_weekly_off", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("first_weekly_off"))
                AddParameter("@second_weekly_off", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("second_weekly_off"))
            ElseIf strMasterTag.ToUpper = "CATEGORY_TRA" Then
                ' Same binding as CATEGORY, into category_master_tra. The parameter order here
                ' must stay identical to that of the SQL column list, just as it must in the
                ' CATEGORY branch.
                SQL = "insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off) VALUES (@id,@name,@applicable_date,@rule_id,@disp_pos,@applied,@rule_name,@time_value,@deduct_value,@remarks,@first_weekly_off,@second_weekly_off)"
                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                AddParameter("@name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("name"))
                AddParameter("@applicable_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("applicable_date"))
                AddParameter("@rule_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("rule_id"))
                AddParameter("@disp_pos", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("disp_pos"))
                AddParameter("@applied", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("applied"))
                AddParameter("@rule_name", OleDb.OleDbType.Char, 300, Master.Tables("Master_info").Rows(0).Item("rule_name"))
                AddParameter("@time_value", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("time_value"))
                AddParameter("@deduct_value", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("deduct_value"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                AddParameter("@first_weekly_off", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("first_weekly_off"))
                AddParameter("@second_weekly_off", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("second_weekly_off"))

            ElseIf strMasterTag.ToUpper = "COMPMST" Then
                ' The company insert uses 27 "?" placeholders, bound strictly by the order of the
                ' 27 AddParameter calls that follow.
                SQL = "INSERT INTO company_Detail (id,code,company_nm,addressL1,addressL2,country_nm,state_nm,city_nm,pin_code,phone_no,email_id,website,tin_no,pan_no,comp_tag,user_id,pf_alwd,pf_no,pf_startfrom,pf_office,esic_alwd,esic_no,esic_startfrom,esic_office,emplr_name, emplr_desig, emplr_addrs) values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                AddParameter("@code", OleDb.OleDbType.Char, 15, Master.Tables("Master_info").Rows(0).Item("code"))
                AddParameter("@company_nm", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("company_nm"))
                AddParameter("@addressL1", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("addressL1"))
                AddParameter("@addressL2", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("addressL2"))
                ' Country, state and city are stored as names (country_nm, state_nm, city_nm)
                ' here, not as ids as in the branch and bank inserts. The row must therefore carry
                ' text for them.
                AddParameter("@country_nm", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("country_nm"))
                AddParameter("@state_nm", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("state_nm"))
                AddParameter("@city_nm", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("city_nm"))
                AddParameter("@pin_code", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("pin_code"))
                AddParameter("@phone_no", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("phone_no"))
                AddParameter("@email_id", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("email_id"))
                AddParameter("@website", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("website"))
                AddParameter("@tin_no", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("tin_no"))
                AddParameter("@pan_no", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("pan_no"))
                ' comp_tag is a three-character code from the row, and user_id is bound as an
                ' Integer.
                AddParameter("@comp_tag", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("comp_tag"))
                AddParameter("@user_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("user_id"))
                AddParameter("@pf_alwd", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("pf_alwd"))
                AddParameter("@pf_no", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("pf_no"))
                AddParameter("@pf_startfrom", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("pf_startfrom"))
                AddParameter("@pf_office", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("pf_office"))
                AddParameter("@esic_alwd", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("esic_alwd"))
                AddParameter("@esic_no", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("esic_no"))
                AddParameter("@esic_startfrom", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("esic_startfrom"))
                AddParameter("@esic_office", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("esic_office"))
                ' emplr_name, emplr_desig and emplr_addrs close the column list. They are the last
                ' three values and must stay the last three AddParameter calls.
                AddParameter("@emplr_name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("emplr_name"))
                AddParameter("@emplr_desig", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("emplr_desig"))
                AddParameter("@emplr_addrs", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0).Item("emplr_addrs"))

            ElseIf strMasterTag.ToUpper = "WO_II" Then
                ' Writes one secondweeklyoff_tra row for a category from date_apply onwards.
                ' weekday_no identifies the day as an integer, and weeklyoff_status and day_status
                ' are stored as text.
                SQL = "insert into secondweeklyoff_tra (date_apply,category_id,weeklyoff_status,day_status,weekday_no) values (@date_apply,@category_id,@weeklyoff_status,@day_status,@weekday_no)"

                InitializeCommand(strDbtype)
                AddParameter("@date_apply", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("date_apply"))
                AddParameter("@category_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("category_id"))
                AddParameter("@weeklyoff_status", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("weeklyoff_status"))
                AddParameter("@day_status", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("day_status"))
                ' weekday_no is bound as Integer. Which number stands for which weekday is set by
                ' the caller's row, not here.
                AddParameter("@weekday_no", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("weekday_no"))


            ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                ' This branch alone calls InitializeCommandArray before building anything, because
                ' it queues two commands in arrQuery rather than leaving a single prepared
                ' command. The insert and the balance update are meant to be run together.
                InitializeCommandArray()
                ' The leave-entry insert ends with the placeholder @backupemp_Id, which fills the
                ' column backup_emp. The row cell read for it is also named backupemp_Id.
                SQL = "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved, approval_id,reason,remarks,start_time,end_time,Tran_id,backup_emp) values (@id,@employee_id,@leave_group,@leave_id,@leave_from,@leave_till,@leave_status,@taken,@is_approved, @approval_id,@reason,@remarks,@start_time,@end_time,@Tran_id,@backupemp_Id)"
                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                AddParameter("@employee_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                AddParameter("@leave_group", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("leave_group"))
                AddParameter("@leave_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("leave_id"))
                AddParameter("@leave_from", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("leave_from"))
                AddParameter("@leave_till", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("leave_till"))
                AddParameter("@leave_status", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("leave_status"))
                ' taken is a Decimal of size 10, so half days such as 0.5 keep their fraction. The
                ' same cell feeds the balance update below, so the entry and the deduction always
                ' use one value.
                AddParameter("@taken", OleDb.OleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("taken"))
                AddParameter("@is_approved", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("is_approved"))
                AddParameter("@approval_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("approval_id"))
                AddParameter("@reason", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("reason"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("remarks"))

                ' start_time and end_time are bound as Date values after the text reason and
                ' remarks, in the order the column list gives.
                AddParameter("@start_time", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("start_time"))
                AddParameter("@end_time", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("end_time"))
                AddParameter("@Tran_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("Tran_id"))
                AddParameter("@backupemp_Id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("backupemp_Id"))
                ' The prepared insert is added to arrQuery, and AccessCommand is then set to
                ' Nothing. The following InitializeCommand call can then set up a fresh command
                ' for the update instead of adding parameters to the one already queued.
                arrQuery.Add(AccessCommand)
                AccessCommand = Nothing

                ' This takes the same taken value off the stored balance. For example, a balance
                ' of 10 and a taken value of 1.5 leave 8.5. The row is matched on employee_id,
                ' leave_id and leave_group, and of those rows only the latest for_year's is
                ' reduced, so the balances of earlier years stay. If no row matches, the
                ' statement updates nothing and raises no error of its own.
                SQL = "update emp_leave set balance=(balance-?) where employee_id=? and leave_id=? and leave_group=? and for_year=(select max(x.for_year) from emp_leave x where x.employee_id=emp_leave.employee_id and x.leave_id=emp_leave.leave_id and x.leave_group=emp_leave.leave_group)"
                ' The four "?" placeholders are bound in the order taken, employee_id, leave_id,
                ' leave_group. This differs from the column order of the insert above, so the
                ' calls must follow the update's WHERE clause, not the insert.
                InitializeCommand(strDbtype)
                ' The same row cell as the insert's @taken is used. If it holds DBNull, the
                ' arithmetic balance-? yields null in SQL rather than leaving the balance
                ' unchanged.
                AddParameter("@taken", OleDb.OleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("taken"))
                AddParameter("@employee_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                AddParameter("@leave_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("leave_id"))
                AddParameter("@leave_group", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("leave_group"))
                ' The update joins the insert in arrQuery, so the queue ends with two commands,
                ' insert first. AccessCommand is cleared again afterwards, as for the insert.
                arrQuery.Add(AccessCommand)
                AccessCommand = Nothing


            ElseIf strMasterTag.ToUpper = "COMP_RULES" Then
                ' Each company_rules_tra row links one comp_id to one rule_id with its display
                ' position, an integer applied flag and a text value. A company with eight rules
                ' needs eight calls.
                SQL = "insert into company_rules_tra (comp_id,rule_id,disp_pos,applied,value) values (@comp_id,@rule_id,@disp_pos,@applied,@value)"
                InitializeCommand(strDbtype)
                AddParameter("@comp_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("comp_id"))
                AddParameter("@rule_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("rule_id"))
                AddParameter("@disp_pos", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("disp_pos"))
                AddParameter("@applied", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("applied"))
                AddParameter("@value", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("value"))

            ElseIf strMasterTag.ToUpper = "SHIFT_SCHEDULE" Then
                ' Copies a whole roster into an employee's schedule in one statement: every
                ' roster_tra row with the given roster_id becomes one emp_shift_schedule row for
                ' @employee_id. For example, a roster with 30 dated rows yields 30 schedule rows.
                ' A roster with no rows inserts nothing and raises no error. cdate converts
                ' month_date to a date, and shift_id fills shift_id, curr_shift_id and
                ' pre_shift_id alike.
                SQL = "insert into emp_shift_schedule (month_date,employee_id,roster_id,shift_id,curr_shift_id,pre_shift_id) select cdate(month_date),@employee_id, roster_id,shift_id, shift_id as curr_shift_id,shift_id from roster_tra where roster_id=@roster_id"
                InitializeCommand(strDbtype)
                ' @employee_id appears in the SELECT list before @roster_id appears in the WHERE
                ' clause. With positional binding it must therefore be added first, as here.
                AddParameter("@employee_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                AddParameter("@roster_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("roster_id"))

            ElseIf strMasterTag.ToUpper = "EMP_LEAVE" Then
                ' Inserts one leave balance row for one employee, leave group, leave type and
                ' year. The opening, balance and carry_forward values are taken from the row as
                ' given. The LEAVE_ENTRY update reduces the row with the latest for_year, so a
                ' newly inserted later year becomes the one that later entries deduct from.
                SQL = "insert into emp_leave (employee_id,leave_group,leave_id,opening,balance,carry_forward,for_year) values (@employee_id,@leave_group,@leave_id,@opening,@balance,@carry_forward,@for_year)"
                InitializeCommand(strDbtype)
                AddParameter("@employee_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                AddParameter("@leave_group", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("leave_group"))
                AddParameter("@leave_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("leave_id"))
                AddParameter("@opening", OleDb.OleDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("opening"))
                AddParameter("@balance", OleDb.OleDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("balance"))
                AddParameter("@carry_forward", OleDb.OleDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("carry_forward"))
                ' for_year is bound as a Date, not an integer year. The LEAVE_ENTRY update picks
                ' the greatest for_year, so the dates must order correctly across years.
                AddParameter("@for_year", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("for_year"))
            ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                ' The column names are in square brackets, so names such as [name] are taken as
                ' identifiers. The placeholders are still bound by position.
                SQL = "INSERT INTO template_master ([id],[name],[from_date],[to_date],[template_details],[remarks])VALUES (@id,@name,@from_date,@to_date,@template_details,@remarks)"
                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                AddParameter("@name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("name"))
                AddParameter("@from_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("from_date"))
                AddParameter("@to_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("to_date"))
                ' template_details is the largest text value here at size 1000. It is read from
                ' the row as one string.
                AddParameter("@template_details", OleDb.OleDbType.Char, 1000, Master.Tables("Master_info").Rows(0).Item("template_details"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))


            ElseIf strMasterTag.ToUpper = "EMAILCONFIQ" Then
                ' SQL here holds only the name sp_insert_emailsetup, with no column list or
                ' placeholders. The ten parameters that follow are passed in the order added, and
                ' that order must match what sp_insert_emailsetup expects.
                SQL = "sp_insert_emailsetup"
                InitializeCommand(strDbtype)
                ' The With block reads every value from row 0 of Master_info, the same row the
                ' other branches index directly.
                With Master.Tables("Master_info").Rows(0)
                    AddParameter("@id", OleDb.OleDbType.Integer, 32, .Item("id"))
                    AddParameter("@sender", OleDb.OleDbType.Char, 40, .Item("sender"))
                    ' mformat is bound as a two-character code. smtp_port below is an Integer and
                    ' is_default a three-character flag.
                    AddParameter("@mformat", OleDb.OleDbType.Char, 2, .Item("mformat"))
                    AddParameter("@host", OleDb.OleDbType.Char, 100, .Item("host"))
                    AddParameter("@username", OleDb.OleDbType.Char, 100, .Item("username"))
                    ' The mail password is read from the row and bound as plain Char of size 100,
                    ' with no transformation in this method.
                    AddParameter("@password", OleDb.OleDbType.Char, 100, .Item("password"))
                    AddParameter("@fromAdress", OleDb.OleDbType.Char, 125, .Item("fromAdress"))
                    AddParameter("@smtp_server", OleDb.OleDbType.Char, 200, .Item("smtp_server"))
                    AddParameter("@smtp_port", OleDb.OleDbType.Integer, 32, .Item("smtp_port"))
                    AddParameter("@is_default", OleDb.OleDbType.Char, 3, .Item("is_default"))

                End With
            ElseIf strMasterTag.ToUpper = "TEMPLATE" Then
                ' Inserts one tbl_TemplateConfig row. The placeholder @Process_name fills the
                ' column process_name, and placeholder order decides the binding.
                SQL = "INSERT INTO tbl_TemplateConfig (id,name,short_name,process_name,Template_tag,Process_Tag,mailheader,remarks)VALUES (@id,@name,@short_name,@Process_name,@Template_tag,@Process_Tag,@mailheader,@remarks)"
                InitializeCommand(strDbtype)
                With Master.Tables("Master_info").Rows(0)
                    AddParameter("@id", OleDb.OleDbType.Integer, 32, .Item("id"))
                    AddParameter("@name", OleDb.OleDbType.Char, 40, .Item("name"))
                    AddParameter("@short_name", OleDb.OleDbType.Char, 40, .Item("short_name"))
                    AddParameter("@Process_name", OleDb.OleDbType.Char, 40, .Item("Process_name"))
                    AddParameter("@Template_tag", OleDb.OleDbType.Char, 40, .Item("Template_tag"))
                    ' The parameter name "@Process_tag" differs in case from the placeholder
                    ' @Process_Tag. Only the position of the call matters for binding. The row
                    ' column is read as "Process_tag".
                    AddParameter("@Process_tag", OleDb.OleDbType.Char, 40, .Item("Process_tag"))
                    ' mailheader is sized 1000 like template_details, and remarks closes the
                    ' column list at size 200.
                    AddParameter("@mailheader", OleDb.OleDbType.Char, 1000, .Item("mailheader"))
                    AddParameter("@remarks", OleDb.OleDbType.Char, 200, .Item("remarks"))
                End With
            ElseIf strMasterTag.ToUpper = "SMSCONFIQ" Then
                ' Inserts one tbl_SmsSetup row with nine values, bound in the order of the column
                ' list. Authentication_tag and sms_body come between Process_Tag and remarks.
                SQL = "insert into tbl_SmsSetup (id,name,short_name,process_name,Template_tag,Process_Tag,Authentication_tag,sms_body,remarks) values(@id,@name,@short_name,@process_name,@Template_tag,@Process_Tag,@Authentication_tag,@sms_body,@remarks)"
                InitializeCommand(strDbtype)
                With Master.Tables("Master_info").Rows(0)
                    AddParameter("@id", OleDb.OleDbType.Integer, 32, .Item("id"))
                    AddParameter("@name", OleDb.OleDbType.Char, 50, .Item("name"))
                    AddParameter("@short_name", OleDb.OleDbType.Char, 30, .Item("short_name"))
                    AddParameter("@Process_name", OleDb.OleDbType.Char, 40, .Item("Process_name"))
                    AddParameter("@Template_tag", OleDb.OleDbType.Char, 40, .Item("Template_tag"))
                    AddParameter("@Process_tag", OleDb.OleDbType.Char, 40, .Item("Process_tag"))
                    AddParameter("@Authentication_tag", OleDb.OleDbType.Char, 40, .Item("Authentication_tag"))
                    ' sms_body is bound with size 160. A longer message is not split or cut here.
                    AddParameter("@sms_body", OleDb.OleDbType.Char, 160, .Item("sms_body"))
                    AddParameter("@remarks", OleDb.OleDbType.Char, 200, .Item("remarks"))
                End With
            ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                ' Inserts one tbl_sms_api row. api and message are the two long text values at
                ' size 500 each.
                SQL = "insert into tbl_sms_api (id,name,short_name,api,message,remarks) values(@id,@name,@short_name,@api,@message,@remarks)"
                InitializeCommand(strDbtype)
                With Master.Tables("Master_info").Rows(0)
                    AddParameter("@id", OleDb.OleDbType.Integer, 32, .Item("id"))
                    AddParameter("@name", OleDb.OleDbType.Char, 50, .Item("name"))
                    AddParameter("@short_name", OleDb.OleDbType.Char, 30, .Item("short_name"))
                    AddParameter("@api", OleDb.OleDbType.Char, 500, .Item("api"))
                    AddParameter("@message", OleDb.OleDbType.Char, 500, .Item("message"))
                    AddParameter("@remarks", OleDb.OleDbType.Char, 200, .Item("remarks"))
                End With
            ElseIf strMasterTag.ToUpper = "REPORTTEMPLATE" Then
                ' The report template insert takes template_id as its key instead of id, and reads
                ' the cells with the same capitalisation as the column list (Name, SortName,
                ' Remarks, Header, Subheader).
                SQL = "insert into tbl_ReportTemplate (template_id,Name,SortName,Report_type,Remarks,Header,Subheader) values(@template_id,@Name,@SortName,@Report_type,@Remarks,@Header,@Subheader)"
                InitializeCommand(strDbtype)
                With Master.Tables("Master_info").Rows(0)
                    AddParameter("@template_id", OleDb.OleDbType.Integer, 32, .Item("template_id"))
                    AddParameter("@Name", OleDb.OleDbType.Char, 100, .Item("Name"))
                    AddParameter("@SortName", OleDb.OleDbType.Char, 50, .Item("SortName"))
                    AddParameter("@Report_type", OleDb.OleDbType.Char, 50, .Item("Report_type"))
                    AddParameter("@Remarks", OleDb.OleDbType.Char, 200, .Item("Remarks"))
                    AddParameter("@Header", OleDb.OleDbType.Char, 100, .Item("Header"))
                    AddParameter("@Subheader", OleDb.OleDbType.Char, 200, .Item("Subheader"))
                End With
            ElseIf strMasterTag.ToUpper = "BANKMST" Then
                ' The bank insert binds 23 values to 23 "?" placeholders. The audit columns cdate,
                ' mdate, cuser and muser come from the row like everything else, so the caller
                ' must fill them.
                SQL = "insert into bank_master(id,bank_name,disp_name,ifsc_code,account_no,bank_add,country_id,state_id,city_id,pin_code,bank_phone_no,bank_email,bank_website,contact_name,contact_add,contact_mobile_no,contact_email,remarks,is_active,cdate,mdate,cuser,muser) values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?) "
                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                AddParameter("@bank_name", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("bank_name"))
                AddParameter("@disp_name", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("disp_name"))
                AddParameter("@ifsc_code", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("ifsc_code"))
                AddParameter("@account_no", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("account_no"))
                AddParameter("@bank_add", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0).Item("bank_add"))
                ' The bank's country_id, state_id and city_id are integer ids, as in the branch
                ' insert. Contrast the company insert, which stores names.
                AddParameter("@country_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("country_id"))
                AddParameter("@state_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("state_id"))
                AddParameter("@city_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("city_id"))
                AddParameter("@pin_code", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("pin_code"))
                AddParameter("@bank_phone_no", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("bank_phone_no"))
                AddParameter("@bank_email", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("bank_email"))
                AddParameter("@bank_website", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("bank_website"))
                AddParameter("@contact_name", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("contact_name"))
                AddParameter("@contact_add", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0).Item("contact_add"))
                AddParameter("@contact_mobile_no", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("contact_mobile_no"))
                AddParameter("@contact_email", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("contact_email"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                AddParameter("@is_active", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("is_active"))
                ' cdate and mdate are bound as Date values from the row. This method does not
                ' stamp them with the current time.
                AddParameter("@cdate", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("cdate"))
                AddParameter("@mdate", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("mdate"))
                AddParameter("@cuser", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("cuser"))
                AddParameter("@muser", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("muser"))

            ElseIf strMasterTag.ToUpper = "PAYGRPMST" Then
                ' The pay group insert binds eleven values to "?" placeholders. Each row pairs one
                ' grp_name with one allowance (alw_id) and its amount, so a group with five
                ' allowances takes five calls.
                SQL = "insert into paygroup_master(id,grp_name,app_date,alw_id,amount,remarks,is_active,cdate,mdate,cuser,muser) values (?,?,?,?,?,?,?,?,?,?,?) "
                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                AddParameter("@grp_name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("grp_name"))
                AddParameter("@app_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("app_date"))
                AddParameter("@alw_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("alw_id"))
                ' amount is bound as Integer, so a fractional amount in the row is sent as an
                ' integer.
                AddParameter("@amount", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("amount"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                AddParameter("@is_active", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("is_active"))
                AddParameter("@cdate", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("cdate"))
                AddParameter("@mdate", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("mdate"))
                AddParameter("@cuser", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("cuser"))
                AddParameter("@muser", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("muser"))

            ElseIf strMasterTag.ToUpper = "SLABMST" Then
                ' Inserts one slab_master row of nine values. max_amt is an Integer, calc_mode,
                ' calc_type and ded_type are text, and formula_txt and formula_id are stored as
                ' text.
                SQL = "insert into slab_master(id,name,max_amt,calc_mode,calc_type,ded_type,formula_txt,formula_id,remarks) values (?,?,?,?,?,?,?,?,?) "
                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                AddParameter("@name", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("name"))
                AddParameter("@max_amt", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("max_amt"))
                AddParameter("@calc_mode", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("calc_mode"))
                AddParameter("@calc_type", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("calc_type"))
                AddParameter("@ded_type", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("ded_type"))
                AddParameter("@formula_txt", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0).Item("formula_txt"))
                ' formula_id is bound as text of size 100, not as an Integer. It can therefore
                ' hold more than one id in a single string.
                AddParameter("@formula_id", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("formula_id"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("remarks"))

            ElseIf strMasterTag.ToUpper = "SLAB_FORMULA" Then
                ' Each mstFormula_tra row links one master_id to one allowance (alw_id) under a
                ' master_tag. A formula over three allowances takes three calls.
                SQL = " insert into mstFormula_tra (master_id,alw_id,master_tag) values (?,?,?) "
                InitializeCommand(strDbtype)
                AddParameter("@master_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("master_id"))
                AddParameter("@alw_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("alw_id"))
                AddParameter("@master_tag", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("master_tag"))


            ElseIf strMasterTag.ToUpper = "SLABMST_TRA" Then
                ' Each slab_master_tra row is one salary band of a slab from date_apply:
                ' min_salary and max_salary bound the band, and per_amt and ded_amt give its
                ' values. All four are Integers, so bands such as 0-10000 and 10001-20000 need two
                ' calls.
                SQL = "insert into slab_master_tra (master_id,date_apply,master_tag,min_salary,max_salary,per_amt,ded_amt) values (?,?,?,?,?,?,?) "
                InitializeCommand(strDbtype)
                AddParameter("@master_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("master_id"))
                AddParameter("@date_apply", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("date_apply"))
                AddParameter("@master_tag", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("master_tag"))
                AddParameter("@min_salary", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("min_salary"))
                AddParameter("@max_salary", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("max_salary"))
                AddParameter("@per_amt", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("per_amt"))
                AddParameter("@ded_amt", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("ded_amt"))

            ElseIf strMasterTag.ToUpper = "CALC_MONTH" Then
                ' Inserts one calc_month row for att_month, carrying the two integer flags
                ' IsCalcMonth and IsCalcSalary plus the creating user and date.
                SQL = "insert into calc_month (id,att_month,IsCalcMonth,cuser,cdate,IsCalcSalary) values(?,?,?,?,?,?)"
                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                AddParameter("@att_month", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("att_month"))
                ' The cells are read as "isCalcMonth" and "isCalcSalary" while the SQL columns are
                ' IsCalcMonth and IsCalcSalary. DataRow column lookup ignores case, and binding is
                ' positional. The size 50 passed with these integers differs from the 32 used
                ' elsewhere.
                AddParameter("@isCalcMonth", OleDb.OleDbType.Integer, 50, Master.Tables("Master_info").Rows(0).Item("isCalcMonth"))
                AddParameter("@cuser", OleDb.OleDbType.Integer, 50, Master.Tables("Master_info").Rows(0).Item("cuser"))
                AddParameter("@cdate", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("cdate"))
                AddParameter("@isCalcSalary", OleDb.OleDbType.Integer, 50, Master.Tables("Master_info").Rows(0).Item("isCalcSalary"))

            ElseIf strMasterTag.ToUpper = "COMPOFF_ENTRY" Then
                ' Uses the same emp_leave_entry insert and the same sixteen values as LEAVE_ENTRY.
                ' Unlike that branch, it neither calls InitializeCommandArray nor queues anything
                ' in arrQuery, and it does not reduce any emp_leave balance. It leaves a single
                ' prepared command, like the other branches.
                SQL = "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved, approval_id,reason,remarks,start_time,end_time,Tran_id,backup_emp) values (@id,@employee_id,@leave_group,@leave_id,@leave_from,@leave_till,@leave_status,@taken,@is_approved, @approval_id,@reason,@remarks,@start_time,@end_time,@Tran_id,@backupemp_Id)"
                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                AddParameter("@employee_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                AddParameter("@leave_group", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("leave_group"))
                AddParameter("@leave_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("leave_id"))
                AddParameter("@leave_from", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("leave_from"))
                AddParameter("@leave_till", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("leave_till"))
                AddParameter("@leave_status", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("leave_status"))
                ' taken is bound as a Decimal of size 10, exactly as in LEAVE_ENTRY, so fractional
                ' days keep their fraction.
                AddParameter("@taken", OleDb.OleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("taken"))
                AddParameter("@is_approved", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("is_approved"))
                AddParameter("@approval_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("approval_id"))
                AddParameter("@reason", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("reason"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("remarks"))

                ' start_time and end_time follow reason and remarks, matching the column list
                ' position for position.
                AddParameter("@start_time", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("start_time"))
                AddParameter("@end_time", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("end_time"))

                ' Tran_id and backupemp_Id are the last two values. backupemp_Id again fills the
                ' column backup_emp.
                AddParameter("@Tran_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("Tran_id"))
                AddParameter("@backupemp_Id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("backupemp_Id"))

            End If
        Catch ex As Exception
            ' The new exception keeps the original message and the original's InnerException, but
            ' not the caught exception itself. Its type, for example an IndexOutOfRangeException
            ' from an empty Rows collection, and its stack trace are not carried on. Callers can
            ' only catch a plain Exception and read ex.Message.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region

End Class
