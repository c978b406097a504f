Imports DALWorkforce.DALBase
Imports System.Transactions
Imports System.Data.OleDb
Partial Public Class DalCommonMaster
    Inherits DALBase

#Region "Subs"


#Region "Update Queries"
    ''' <summary>
    ''' This builds the UPDATE statements for the record kind named by strMasterTag. Every value
    ''' comes from the first row of Master.Tables("Master_info"), and any later rows are ignored. A
    ''' tag that matches no branch builds nothing and raises no error. Every column read in the
    ''' chosen branch must exist in that row, or the lookup throws and the Catch rethrows it.
    ''' </summary>
    Private Sub UpdateMaster_Access(ByVal Master As DataSet, ByVal strDbtype As String)
        ' strMasterTag is not a parameter of this method, so it must be set on the instance before
        ' the call, and it alone picks the branch. If it is Nothing, the first ToUpper throws a
        ' NullReferenceException, which the Catch below turns into a plain Exception. The If chain
        ' stops at the first branch that matches. The Or chain for the shared kinds uses Or rather
        ' than OrElse, so all twelve comparisons are evaluated, though the result is the same.
        Try
            ' The tag is upper-cased before each comparison, so callers may pass it in any case.
            ' Every literal compared here must stay upper-case, or its branch can never match.
            If strMasterTag.ToUpper = "EMPMST" Then
                ' An employee edit produces four statements, so this branch collects them in
                ' arrQuery. The single-statement branches further down leave their command in
                ' AccessCommand and do not add it to arrQuery.
                InitializeCommandArray()
                ' OLE DB against Access binds "?" placeholders strictly by position, never by the
                ' names given to AddParameter. The AddParameter calls below must follow this
                ' column list exactly, ending with employee_id for the WHERE clause. Adding a
                ' column to the SQL without adding its parameter at the same spot shifts every
                ' later value into the wrong column.
                SQL = "Update  employees Set employee_code=?,employee_fname=?,employee_lname=?,gender=?,comp_id=?,branch_id=?,department_id=?,designation_id=?,grade_id=?,category_id=?,birth_date=?,join_date=?,confirm_date=?,resig_date=?,left_date=?  ,retire_date=?  ,birth_Place=? ,card_no=? ,EmployeeRFIDNumber=?  ,employment_type=? ,EmployeeDevicePassword=?,EmployeeDeviceGroup=?,father_fname=? ,father_lname=?,monther_fname=? ,monther_lname=? ,res_address1=?,res_address2=?,res_country_id=?,res_state_id=?,res_city_id=?, res_pincode=?,per_address1=?,per_address2=?,per_country_id=?,per_state_id =?,per_city_id =?,per_pincode=? ,res_phone_no=?,res_mobile_no=?,email=?,bloodgroup=?,physical_status=?,extension_no=?,login_name=?,login_password=?,holiday_group=? ,leave_group=?,paygroup_id=?,shift_groupid=?,ot_alwd=?,ot_grp_id=?,bonus_alwd=?,bonus_grp_id=?,shift_roasterid=?,marital_status=?,nationality=?,religion=?,Social_Status=?,machine_no=?,bank_account=?,bank_name=?,bank_branch_name=?,code_ifsc=?,reason_resign=?,pf_alwd=?,pf_no=?,esi_alwd=?,esi_no=?,Marriage_Date=?,Emergency_No=?,spouse_fname=?,spouse_Lname=?,passport_no=?,passport_valid_dt=?,drive_licence_no=?, drive_licence_date=?,drive_badge_Number=? ,drive_badge_exp_date=?  ,Election_card_number=? ,Emp_Height_cms=? ,Emp_identy_mark=? ,Emp_DoctorName=?,Emp_lwf_number=?,Total_child=? ,Total_child_studying=?,shift_id=?,mode_of_payment=?,autoshift_alwd=?,dev_admin=?,is_active=?,allowed_location=?,Compoff_alwd=?,probation_month=?,pan_no=?,left_reason=?,bank_id=?,aadhar_no=? where  employee_id	=?"
                ' strDbtype is used only here, as the argument to InitializeCommand. Every branch
                ' keeps the same order: assign SQL, call InitializeCommand, then add parameters in
                ' placeholder order. A branch added later should follow that order so its
                ' parameters attach to the statement just assigned.
                InitializeCommand(strDbtype)
                ' Values are taken from row 0 as they stand; no defaulting, trimming or type
                ' change happens in this method.
                AddParameter("@employee_code", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("employee_code"))
                ' Row 0 must exist. If Master_info has no rows, Rows(0) throws an
                ' IndexOutOfRangeException. If the DataSet has no Master_info table, Tables
                ' returns Nothing and the first lookup throws a NullReferenceException. A misspelt
                ' column name throws an ArgumentException. The Catch rewraps all three.
                AddParameter("@employee_fname", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("employee_fname"))
                AddParameter("@employee_lname", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("employee_lname"))
                AddParameter("@gender", OleDbType.Char, 10, Master.Tables("Master_info").Rows(0)("gender"))
                ' The company, branch, department, designation, grade and category columns are six
                ' consecutive Integer placeholders. Moving one of these lines would put each id
                ' into a neighbouring column without any type error, so keep them in the SET
                ' order.
                AddParameter("@comp_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("comp_id"))
                AddParameter("@branch_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("branch_id"))
                AddParameter("@department_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("department_id"))
                AddParameter("@designation_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("designation_id"))
                AddParameter("@grade_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("grade_id"))
                AddParameter("@category_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("category_id"))
                ' The six dates from birth_date to retire_date share one type. Swapping two of
                ' these calls would store each date in the other's column with nothing to signal
                ' it, because only position decides where a value lands.
                AddParameter("@birth_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("birth_date"))
                AddParameter("@join_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("join_date"))
                AddParameter("@confirm_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("confirm_date"))
                AddParameter("@resig_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("resig_date"))
                AddParameter("@left_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("left_date"))
                AddParameter("@retire_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("retire_date"))
                AddParameter("@birth_Place", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("birth_Place"))
                AddParameter("@card_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("card_no"))
                ' EmployeeRFIDNumber and EmployeeDeviceGroup are sized 100, twice the 50 used for
                ' card_no and EmployeeDevicePassword.
                AddParameter("@EmployeeRFIDNumber", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("EmployeeRFIDNumber"))
                AddParameter("@employment_type", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("employment_type"))
                AddParameter("@EmployeeDevicePassword", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("EmployeeDevicePassword"))
                AddParameter("@EmployeeDeviceGroup", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("EmployeeDeviceGroup"))
                AddParameter("@father_fname", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("father_fname"))
                AddParameter("@father_lname", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("father_lname"))
                AddParameter("@monther_fname", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("monther_fname"))
                AddParameter("@monther_lname", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("monther_lname"))
                AddParameter("@res_address1", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("res_address1"))
                AddParameter("@res_address2", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("res_address2"))
                ' The residential address binds three Integer location ids followed by a pincode.
                ' The permanent address below repeats the same pattern, so the two blocks must
                ' stay in the same internal order as their SET columns.
                AddParameter("@res_country_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("res_country_id"))
                AddParameter("@res_state_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("res_state_id"))
                AddParameter("@res_city_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("res_city_id"))
                ' res_pincode and per_pincode are the only VarChar parameters in this branch.
                ' Every other text column here is bound as Char.
                AddParameter("@res_pincode", OleDbType.VarChar, 20, Master.Tables("Master_info").Rows(0)("res_pincode"))
                AddParameter("@per_address1", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("per_address1"))
                AddParameter("@per_address2", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("per_address2"))
                AddParameter("@per_country_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("per_country_id"))
                AddParameter("@per_state_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("per_state_id"))
                AddParameter("@per_city_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("per_city_id"))
                AddParameter("@per_pincode", OleDbType.VarChar, 20, Master.Tables("Master_info").Rows(0)("per_pincode"))
                AddParameter("@res_phone_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("res_phone_no"))
                AddParameter("@res_mobile_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("res_mobile_no"))
                AddParameter("@email", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("email"))
                ' bloodgroup is bound as Integer, so the row must hold a whole number in this
                ' column, not text.
                AddParameter("@bloodgroup", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("bloodgroup"))
                AddParameter("@physical_status", OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("physical_status"))
                AddParameter("@extension_no", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("extension_no"))
                ' login_name and login_password are passed from the row exactly as they arrive.
                ' This method does not transform or check either value before it is queued.
                AddParameter("@login_name", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("login_name"))
                AddParameter("@login_password", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("login_password"))
                ' holiday_group, leave_group, paygroup_id and shift_groupid are bound as Integer,
                ' as are ot_grp_id, bonus_grp_id and shift_roasterid further down.
                AddParameter("@holiday_group", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("holiday_group"))
                AddParameter("@leave_group", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("leave_group"))
                AddParameter("@paygroup_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("paygroup_id"))
                AddParameter("@shift_groupid", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("shift_groupid"))
                ' ot_alwd, bonus_alwd, pf_alwd, esi_alwd and autoshift_alwd are three-character
                ' Char parameters. That is the same width as the literal "No" that Compoff_alwd
                ' receives later in this list.
                AddParameter("@ot_alwd", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("ot_alwd"))
                AddParameter("@ot_grp_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("ot_grp_id"))
                AddParameter("@bonus_alwd", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("bonus_alwd"))
                AddParameter("@bonus_grp_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("bonus_grp_id"))
                AddParameter("@shift_roasterid", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("shift_roasterid"))
                AddParameter("@marital_status", OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("marital_status"))
                ' nationality, religion and Social_Status are bound as Integer, not as text, so
                ' the row must carry numbers in these columns.
                AddParameter("@nationality", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("nationality"))
                AddParameter("@religion", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("religion"))
                AddParameter("@Social_Status", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("Social_Status"))
                AddParameter("@machine_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("machine_no"))
                AddParameter("@bank_account", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("bank_account"))
                AddParameter("@bank_name", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("bank_name"))
                AddParameter("@bank_branch_name", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("bank_branch_name"))
                AddParameter("@code_ifsc", OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("code_ifsc"))
                AddParameter("@reason_resign", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("reason_resign"))
                AddParameter("@pf_alwd", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("pf_alwd"))
                AddParameter("@pf_no", OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("pf_no"))
                AddParameter("@esi_alwd", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("esi_alwd"))
                AddParameter("@esi_no", OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("esi_no"))
                ' Marriage_Date, passport_valid_dt, drive_licence_date and drive_badge_exp_date
                ' are the remaining Date placeholders. Each sits between text columns in the SET
                ' list, so its position is easy to misplace when columns are added.
                AddParameter("@Marriage_Date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("Marriage_Date"))
                AddParameter("@Emergency_No", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("Emergency_No"))
                AddParameter("@spouse_fname", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("spouse_fname"))
                AddParameter("@spouse_Lname", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("spouse_Lname"))
                AddParameter("@passport_no", OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("passport_no"))
                AddParameter("@passport_valid_dt", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("passport_valid_dt"))
                AddParameter("@drive_licence_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("drive_licence_no"))
                AddParameter("@drive_licence_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("drive_licence_date"))
                AddParameter("@drive_badge_Number", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("drive_badge_Number"))
                AddParameter("@drive_badge_exp_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("drive_badge_exp_date"))
                AddParameter("@Election_card_number", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("Election_card_number"))
                ' Emp_Height_cms is the only Decimal in this branch, so a value such as 172.5
                ' keeps its fraction. Total_child and Total_child_studying below are Integer.
                AddParameter("@Emp_Height_cms", OleDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("Emp_Height_cms"))
                AddParameter("@Emp_identy_mark", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("Emp_identy_mark"))
                AddParameter("@Emp_DoctorName", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("Emp_DoctorName"))
                AddParameter("@Emp_lwf_number", OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("Emp_lwf_number"))
                AddParameter("@Total_child", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("Total_child"))
                AddParameter("@Total_child_studying", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("Total_child_studying"))
                AddParameter("@shift_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("shift_id"))
                AddParameter("@mode_of_payment", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("mode_of_payment"))
                AddParameter("@autoshift_alwd", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("autoshift_alwd"))
                AddParameter("@dev_admin", OleDbType.Char, 10, Master.Tables("Master_info").Rows(0)("dev_admin"))
                ' is_active is bound as Integer here, and the BANKMST branch binds its is_active
                ' the same way.
                AddParameter("@is_active", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("is_active"))
                ' allowed_location has the widest parameter in this branch, at 300 characters.
                AddParameter("@allowed_location", OleDbType.Char, 300, Master.Tables("Master_info").Rows(0)("allowed_location"))
                ' Compoff_alwd is always written as "No" whatever the row holds. Any other stored
                ' value is replaced on every employee save.
                AddParameter("@Compoff_alwd", OleDbType.Char, 3, "No")
                ' probation_month is bound as Integer.
                AddParameter("@probation_month", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("probation_month"))
                AddParameter("@pan_no", OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("pan_no"))
                AddParameter("@left_reason", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("left_reason"))
                AddParameter("@bank_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("bank_id"))
                ' aadhar_no is the last column of the SET list, so it is the final value before
                ' the employee_id key.
                AddParameter("@aadhar_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("aadhar_no"))
                ' This fills the WHERE employee_id placeholder, so it must stay after aadhar_no.
                AddParameter("@employee_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                ' The employee update is the first of four commands added in this branch. If a
                ' column lookup fails after this point, the commands already in arrQuery are not
                ' removed by this method before the Catch rethrows.
                arrQuery.Add(AccessCommand)
                ' arrQuery keeps its own reference to the command, so clearing AccessCommand here
                ' leaves the queued statement intact.
                AccessCommand = Nothing

                'update dev table
                SQL = "Update tran_deviceattrec set Card_Number=? where Emp_id=?"
                ' The card number saved on the employee is also written to the three attendance
                ' tables below, matched by Emp_id. After the batch runs they carry the same value
                ' as employees.card_no. An employee with no rows in one of these tables simply
                ' updates nothing there.
                InitializeCommand(strDbtype)
                ' The card number comes from the same row as the employee update, so all four
                ' statements write one value.
                AddParameter("@Card_Number", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("card_no"))
                ' Emp_id in each attendance table is matched against the employee_id of the same
                ' row, which is also the key of the employee update above.
                AddParameter("@Emp_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                arrQuery.Add(AccessCommand)
                AccessCommand = Nothing

                'update dev mst table
                SQL = "Update Mst_DeviceAttRec set Card_Number=? where Emp_id=?"
                ' This is the same pair of parameters in the same order as the tran_deviceattrec
                ' statement. Only the table name differs.
                InitializeCommand(strDbtype)
                AddParameter("@Card_Number", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("card_no"))
                AddParameter("@Emp_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                arrQuery.Add(AccessCommand)
                AccessCommand = Nothing

                'update final day attendence ID
                SQL = "update finalday_attendance set Card_Number=? where Emp_id=?"
                ' finalday_attendance takes the same Card_Number and Emp_id pair, bound in the
                ' same order as the two statements before it.
                InitializeCommand(strDbtype)
                AddParameter("@Card_Number", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("card_no"))
                AddParameter("@Emp_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                ' This is the last of the four employee statements. The order in arrQuery is
                ' employees, tran_deviceattrec, Mst_DeviceAttRec, then finalday_attendance.
                arrQuery.Add(AccessCommand)


            ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "ROLE" Or strMasterTag.ToUpper = "RELATIONSHIP" Then
                ' Twelve record kinds share emp_common_master, and this statement always writes
                ' the leave-related columns without_pay, is_maternity and leave_tag_id. The row
                ' must carry those columns even for a department or a grade, or the lookup throws.
                SQL = "Update emp_common_master Set name=?,remarks=?, disp_name=?,without_pay=?,is_maternity=?,leave_tag_id=? where id=?"
                ' The WHERE clause tests only id and has no column for the record kind. The tag
                ' picks this statement, but only the row's id decides which emp_common_master row
                ' changes, whatever kind the caller named.
                InitializeCommand(strDbtype)
                AddParameter("@name", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("name"))
                AddParameter("@remarks", OleDbType.Char, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                AddParameter("@disp_name", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("disp_name"))
                ' without_pay and is_maternity are three-character Char flags, and leave_tag_id is
                ' an Integer. All three are sent for every one of the twelve shared kinds.
                AddParameter("@without_pay", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("without_pay"))
                AddParameter("@is_maternity", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("is_maternity"))
                AddParameter("@leave_tag_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("leave_tag_id"))
                ' id fills the single placeholder in the WHERE clause, so it must remain the
                ' seventh and last parameter.
                AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
            ElseIf strMasterTag.ToUpper = "BRANCH" Then
                ' Branch settings are bound in the column order of this statement, with id last
                ' for the WHERE clause.
                SQL = "update branch_master set name=?,addressL1=?,addressL2=?,country_id=?,state_id=?,city_id=?,pin_code=?,branch_phoneno=?,branch_mobileno=?,branch_email=?, remarks=?,auto_series=?,prefix=?,suffix=?,start_no=?,numeric_width=?,pad_char=?,pf_alwd=?,pf_no=?,pf_startfrom=?,pf_office=?,esic_alwd=?,esic_no=?,esic_startfrom=?,esic_office=? where id=? "
                ' Twenty-five values fill the SET list and id is the twenty-sixth placeholder. The
                ' location columns are Integer ids, while pin_code is bound as Char.
                InitializeCommand(strDbtype)
                AddParameter("@name", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("name"))
                AddParameter("@addressL1", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("addressL1"))
                AddParameter("@addressL2", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("addressL2"))
                AddParameter("@country_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("country_id"))
                AddParameter("@state_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("state_id"))
                AddParameter("@city_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("city_id"))
                AddParameter("@pin_code", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("pin_code"))
                AddParameter("@branch_phoneno", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("branch_phoneno"))
                AddParameter("@branch_mobileno", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("branch_mobileno"))
                AddParameter("@branch_email", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("branch_email"))
                AddParameter("@remarks", OleDbType.Char, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                ' auto_series, prefix, suffix, start_no, numeric_width and pad_char are six
                ' consecutive placeholders. pad_char is one character and prefix and suffix allow
                ' ten each.
                AddParameter("@auto_series", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("auto_series"))
                AddParameter("@prefix", OleDbType.Char, 10, Master.Tables("Master_info").Rows(0)("prefix"))
                AddParameter("@suffix", OleDbType.Char, 10, Master.Tables("Master_info").Rows(0)("suffix"))
                AddParameter("@start_no", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("start_no"))
                AddParameter("@numeric_width", OleDbType.Integer, 16, Master.Tables("Master_info").Rows(0)("numeric_width"))
                AddParameter("@pad_char", OleDbType.Char, 1, Master.Tables("Master_info").Rows(0)("pad_char"))
                ' The pf and esic settings each bind four values in the same order: a
                ' three-character flag, a number, a start date and an office. COMPMST binds them
                ' the same way.
                AddParameter("@pf_alwd", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("pf_alwd"))
                AddParameter("@pf_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("pf_no"))
                AddParameter("@pf_startfrom", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("pf_startfrom"))
                AddParameter("@pf_office", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("pf_office"))
                AddParameter("@esic_alwd", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("esic_alwd"))
                AddParameter("@esic_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("esic_no"))
                AddParameter("@esic_startfrom", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("esic_startfrom"))
                AddParameter("@esic_office", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("esic_office"))
                AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
            ElseIf strMasterTag.ToUpper = "COUNTRY" Or strMasterTag.ToUpper = "STATE" Or strMasterTag.ToUpper = "CITY" Then
                ' Access treats an unrecognised name such as @name in the SQL text as a parameter
                ' as well. It still takes the first value by position, and the "?" placeholders
                ' after it take the following calls in order.
                SQL = "update country_state_city set name=@name,parent_id=?,tag_type=?,remarks=?,pin_code=?,std_code=?  where id=?"
                ' parent_id and tag_type come from the row and are not derived from the tag.
                ' Whether the tag is COUNTRY, STATE or CITY, the same statement runs, and the row
                ' alone decides what is stored.
                InitializeCommand(strDbtype)
                AddParameter("@name", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("name"))
                AddParameter("@parent_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("parent_id"))
                AddParameter("@tag_type", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("tag_type"))
                AddParameter("@remarks", OleDbType.Char, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                AddParameter("@pin_code", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("pin_code"))
                AddParameter("@std_code", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("std_code"))
                AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
            ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                ' Thirteen values fill the SET list and id is the fourteenth placeholder. The
                ' extra spaces before halfday_end have no effect on binding.
                SQL = "update shift_master set name=?,disp_name=?,shift_start=?,shift_end=?,shift_minute=?,expected_minute=?,totalbreak_no=?,apply_month=?,shift_status=? ,    halfday_end=?,halfday_minwork=?,grace_before=?,grace_after=? where id=?"
                InitializeCommand(strDbtype)
                AddParameter("@name", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("name"))
                AddParameter("@disp_name", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("disp_name"))
                ' shift_start, shift_end and halfday_end are bound as dates, so the row must hold
                ' date or time values in these columns.
                AddParameter("@shift_start", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("shift_start"))
                AddParameter("@shift_end", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("shift_end"))
                ' shift_minute, expected_minute, halfday_minwork, grace_before and grace_after are
                ' bound as Integer, so these values must be whole numbers.
                AddParameter("@shift_minute", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("shift_minute"))
                AddParameter("@expected_minute", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("expected_minute"))
                AddParameter("@totalbreak_no", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("totalbreak_no"))
                ' apply_month is bound as a full Date, not as a month number.
                AddParameter("@apply_month", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("apply_month"))
                ' shift_status is a single Char.
                AddParameter("@shift_status", OleDbType.Char, 1, Master.Tables("Master_info").Rows(0)("shift_status"))
                AddParameter("@halfday_end", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("halfday_end"))
                AddParameter("@halfday_minwork", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("halfday_minwork"))
                AddParameter("@grace_before", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("grace_before"))
                AddParameter("@grace_after", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("grace_after"))
                AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
            ElseIf strMasterTag.ToUpper = "SHIFTBREAK" Then
            ElseIf strMasterTag.ToUpper = "SHIFTGROUP" Then
                ' Shift groups are also rows of emp_common_master, but only name and disp_name are
                ' changed here. The leave-related columns keep their stored values. @name in the
                ' text is bound by position as the first value.
                SQL = "Update emp_common_master Set name=@name,disp_name=? where id=?"
                ' Only three values are bound: name fills @name, then disp_name and id fill the
                ' two question marks in that order.
                InitializeCommand(strDbtype)
                AddParameter("@name", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("name"))
                AddParameter("@disp_name", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("disp_name"))
                AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))

            ElseIf strMasterTag.ToUpper = "EMP_Q" Then
                ' Qualification and experience rows are matched on sno, not id.
                SQL = "update qualification set class_id=?,college_name=?,marks_obtained=?,grade_obtained=?,passing_year=? where sno=? "
                ' marks_obtained is bound as Integer, while grade_obtained and passing_year are
                ' bound as Char, so passing_year is stored as text.
                InitializeCommand(strDbtype)
                AddParameter("@class_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("class_id"))
                AddParameter("@college_name", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("college_name"))
                AddParameter("@marks_obtained", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("marks_obtained"))
                AddParameter("@grade_obtained", OleDbType.Char, 10, Master.Tables("Master_info").Rows(0)("grade_obtained"))
                AddParameter("@passing_year", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("passing_year"))
                ' sno is the last call because it fills the only placeholder in the WHERE clause.
                AddParameter("@sno", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("sno"))
            ElseIf strMasterTag.ToUpper = "EMP_E" Then
                SQL = "update experience set previous_company=?, designation=?, total_exp=?, annual_salary=?, reason_resign=? where sno=? "
                InitializeCommand(strDbtype)
                AddParameter("@previous_company", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("previous_company"))
                AddParameter("@designation", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("designation"))
                ' total_exp is bound as Decimal, so a fractional value such as 2.5 is kept.
                ' annual_salary below is bound as Integer.
                AddParameter("@total_exp", OleDbType.Decimal, 5, Master.Tables("Master_info").Rows(0)("total_exp"))
                AddParameter("@annual_salary", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("annual_salary"))
                AddParameter("@reason_resign", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("reason_resign"))
                ' sno selects the experience row in the same way it selects the qualification row
                ' above.
                AddParameter("@sno", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("sno"))

            ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then
                ' Roster fields are bound in the column order of this statement; start_date and
                ' end_date are sent as dates and id goes last.
                SQL = "update  roster_master set name=?,category_id=?,shift_grp_id=?,pattern_type=?,start_date=?,end_date=?,on_days=?,days_status=?  where id=?"
                ' category_id and shift_grp_id are Integer values taken from the row.
                InitializeCommand(strDbtype)
                AddParameter("@name", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("name"))
                AddParameter("@category_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("category_id"))
                AddParameter("@shift_grp_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("shift_grp_id"))
                AddParameter("@pattern_type", OleDbType.Char, 40, Master.Tables("Master_info").Rows(0)("pattern_type"))
                AddParameter("@start_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("start_date"))
                AddParameter("@end_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("end_date"))
                ' on_days is limited to 20 characters and days_status to 100.
                AddParameter("@on_days", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("on_days"))
                AddParameter("@days_status", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("days_status"))
                AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
            ElseIf strMasterTag.ToUpper = "ROSTERDETAILS" Then
            ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then
                ' Four values fill the SET list, then id. holiday_date receives the row's date
                ' column.
                SQL = "update holiday_master set name=?,holiday_date=?,category=?,remarks=? where id=?"
                InitializeCommand(strDbtype)
                AddParameter("@name", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("name"))
                ' The parameter and the row column are both called "date", while the table column
                ' is holiday_date. Only the position matters, so the row must carry a "date"
                ' column, not "holiday_date".
                AddParameter("@date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("date"))
                ' category here is a 30-character text value, not an Integer id.
                AddParameter("@category", OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("category"))
                AddParameter("@remarks", OleDbType.Char, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
            ElseIf strMasterTag.ToUpper = "COMPMST" Then
                ' The company address is saved as text names (country_nm, state_nm, city_nm). By
                ' contrast, branch_master and Bank_Master take country, state and city ids.
                SQL = "Update company_Detail set code=?,company_nm=?,addressL1=?,addressL2=?,country_nm=?,state_nm=?,city_nm=?,pin_code=?,phone_no=?,email_id=?,website=?,tin_no=?,pan_no=?,comp_tag=?,user_id=?,pf_alwd=?,pf_no=?,pf_startfrom=?,pf_office=?,esic_alwd=?,esic_no=?,esic_startfrom=?,esic_office=?,emplr_name=?,emplr_desig=?,emplr_addrs=? where id=?"
                ' Twenty-six values fill the SET list and id is the twenty-seventh placeholder.
                InitializeCommand(strDbtype)
                AddParameter("@code", OleDbType.Char, 15, Master.Tables("Master_info").Rows(0)("code"))
                AddParameter("@company_nm", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("company_nm"))
                AddParameter("@addressL1", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("addressL1"))
                AddParameter("@addressL2", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("addressL2"))
                AddParameter("@country_nm", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("country_nm"))
                AddParameter("@state_nm", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("state_nm"))
                AddParameter("@city_nm", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("city_nm"))
                AddParameter("@pin_code", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("pin_code"))
                AddParameter("@phone_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("phone_no"))
                AddParameter("@email_id", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("email_id"))
                AddParameter("@website", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("website"))
                AddParameter("@tin_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("tin_no"))
                AddParameter("@pan_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("pan_no"))
                ' comp_tag is a three-character Char and user_id an Integer.
                AddParameter("@comp_tag", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("comp_tag"))
                AddParameter("@user_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("user_id"))
                AddParameter("@pf_alwd", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("pf_alwd"))
                AddParameter("@pf_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("pf_no"))
                AddParameter("@pf_startfrom", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("pf_startfrom"))
                AddParameter("@pf_office", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("pf_office"))
                AddParameter("@esic_alwd", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("esic_alwd"))
                AddParameter("@esic_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("esic_no"))
                AddParameter("@esic_startfrom", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("esic_startfrom"))
                AddParameter("@esic_office", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("esic_office"))
                ' emplr_name, emplr_desig and emplr_addrs close the SET list, and emplr_addrs
                ' allows 200 characters.
                AddParameter("@emplr_name", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("emplr_name"))
                AddParameter("@emplr_desig", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("emplr_desig"))
                AddParameter("@emplr_addrs", OleDbType.Char, 200, Master.Tables("Master_info").Rows(0)("emplr_addrs"))
                AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))

            ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                ' InitializeCommandArray is called before the first command of the pair is built.
                ' Only this branch, EMPMST and COMPOFF_ENTRY call it, and only these three add
                ' commands to arrQuery.
                InitializeCommandArray()
                ' The entry's own employee_id and leave_id are rewritten from the row. The same
                ' two row values then choose the emp_leave row in the balance statement, so both
                ' statements work on one employee and one leave_id.
                SQL = "update emp_leave_entry set employee_id=?,leave_group=?,leave_id=?,leave_from=?,leave_till=?,leave_status=?,taken=?,is_approved=?, approval_id=?,reason=?,remarks=?,start_time=?,end_time=? where id=?"
                InitializeCommand(strDbtype)
                AddParameter("@employee_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                AddParameter("@leave_group", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("leave_group"))
                AddParameter("@leave_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("leave_id"))
                ' leave_from and leave_till are bound as Date, and so are start_time and end_time
                ' further down.
                AddParameter("@leave_from", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("leave_from"))
                AddParameter("@leave_till", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("leave_till"))
                AddParameter("@leave_status", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("leave_status"))
                ' taken is bound as Decimal, so a fractional amount such as 0.5 reaches both the
                ' entry and the balance arithmetic.
                AddParameter("@taken", OleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0)("taken"))
                AddParameter("@is_approved", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("is_approved"))
                ' approval_id is bound as Integer and is_approved as a three-character Char.
                AddParameter("@approval_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("approval_id"))
                AddParameter("@reason", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("reason"))
                AddParameter("@remarks", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("remarks"))
                AddParameter("@start_time", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("start_time"))
                AddParameter("@end_time", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("end_time"))
                AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
                ' The leave entry is queued before the balance change, and both statements go into
                ' arrQuery together.
                arrQuery.Add(AccessCommand)
                AccessCommand = Nothing
                ' This reverses the amount the entry used to take and charges the new amount in
                ' one statement. For example, with balance 10, pre_taken 2 (the stored entry) and
                ' taken 3 (the edited entry), the result is (10 + 2) - 3 = 9. When pre_taken
                ' equals taken the balance does not change. Both amounts apply to the leave_id
                ' held in the row, on its latest for_year's row as the entry's save took it.
                SQL = "update emp_leave set balance=((balance + ?) - ?) where employee_id=? and leave_id=? and for_year=(select max(x.for_year) from emp_leave x where x.employee_id=emp_leave.employee_id and x.leave_id=emp_leave.leave_id)"
                ' The subquery uses the alias x and compares it with the outer emp_leave row. For
                ' each candidate row it finds the largest for_year for that employee and leave_id,
                ' so only that year's row is updated. If no row matches, the statement changes
                ' nothing and raises no error.
                InitializeCommand(strDbtype)
                ' pre_taken must fill the first placeholder. Swapping it with taken would add the
                ' new amount and subtract the old one: balance 10, pre_taken 2 and taken 3 would
                ' give (10 + 3) - 2 = 11 instead of 9.
                AddParameter("@pre_taken", OleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0)("pre_taken"))
                AddParameter("@taken", OleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0)("taken"))
                ' employee_id and leave_id fill the two outer placeholders. The subquery takes no
                ' parameters, so no values are needed for it.
                AddParameter("@employee_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                AddParameter("@leave_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("leave_id"))
                ' This branch does not clear AccessCommand after this add, so it still refers to
                ' the balance command when the method returns.
                arrQuery.Add(AccessCommand)

            ElseIf strMasterTag.ToUpper = "UPDATE_EMP_LEAVE" Then
                ' This only returns pre_taken to the balance; for example, a balance of 9 with
                ' pre_taken 3 becomes 12. The @pre_taken in the text is bound by position as the
                ' first value, ahead of employee_id and leave_id.
                SQL = "update emp_leave set balance=(balance + @pre_taken) where employee_id=? and leave_id=? and for_year=(select max(x.for_year) from emp_leave x where x.employee_id=emp_leave.employee_id and x.leave_id=emp_leave.leave_id)"
                ' Unlike LEAVE_ENTRY, this branch builds a single command. It does not call
                ' InitializeCommandArray or add to arrQuery, and it leaves emp_leave_entry
                ' untouched.
                InitializeCommand(strDbtype)
                ' The value is added exactly as given. A pre_taken of 0 leaves the balance
                ' unchanged, and a negative value lowers it.
                AddParameter("@pre_taken", OleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0)("pre_taken"))
                AddParameter("@employee_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                AddParameter("@leave_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("leave_id"))
            ElseIf strMasterTag.ToUpper = "SHIFT_SCHEDULE_UPDATE" Then
                ' cdate turns month_date and both bounds into dates, so the range compares dates
                ' rather than text. BETWEEN includes both ends, so a start on the 1st and an end
                ' on the 7th covers seven days. @dt_start and @dt_end are still bound by position:
                ' the shift id fills the first "?", then start, end, roster_id and employee_id.
                SQL = "update emp_shift_schedule set curr_shift_id=? where cdate(month_date) between cdate(@dt_start) and cdate(@dt_end) and roster_id=? and employee_id=?"
                ' Rows whose month_date falls inside the range but carry another roster_id or
                ' employee_id are not changed. Only the schedule of one employee on one roster is
                ' updated.
                InitializeCommand(strDbtype)
                ' intShiftId supplies curr_shift_id, the first placeholder in the statement.
                AddParameter("@intShiftId", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("intShiftId"))
                ' dt_start and dt_end are already bound as Date, and the SQL passes them through
                ' cdate again.
                AddParameter("@dt_start", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("dt_start"))
                AddParameter("@dt_end", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("dt_end"))
                ' roster_id and employee_id follow the two dates, matching the order of the
                ' conditions in the WHERE clause.
                AddParameter("@roster_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("roster_id"))
                AddParameter("@employee_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
            ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                ' Five values fill the SET list and id is the sixth placeholder. template_details
                ' allows 1000 characters, the same as mailheader in the TEMPLATE branch.
                SQL = "UPDATE template_master set name=?,from_date=?,to_date=?,template_details=?,remarks=? where id=?"
                InitializeCommand(strDbtype)
                AddParameter("@name", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("name"))
                ' from_date and to_date are bound as dates as given. This method does not compare
                ' them with each other.
                AddParameter("@from_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("from_date"))
                AddParameter("@to_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("to_date"))
                AddParameter("@template_details", OleDbType.Char, 1000, Master.Tables("Master_info").Rows(0)("template_details"))
                AddParameter("@remarks", OleDbType.Char, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
            ElseIf strMasterTag.ToUpper = "EMAILCONFIQ" Then
                ' Square brackets let Access accept column names it reserves, such as password,
                ' inside the statement.
                SQL = "UPDATE EmailSetup set [sender]=?,[mformat]=?,[host]=?,[username]=?,[password]=?,[fromAdress]=?,[smtp_server]=?,[smtp_port]=?,[is_default]=? where id=?"
                ' Every value in this branch is read through the With block from the same row 0.
                InitializeCommand(strDbtype)
                With Master.Tables("Master_info").Rows(0)
                    ' ToString turns a DBNull into an empty string, so these columns receive ""
                    ' rather than NULL.
                    AddParameter("@sender", OleDbType.Char, 40, .Item("sender").ToString)
                    ' mformat is limited to two characters.
                    AddParameter("@mformat", OleDbType.Char, 2, .Item("mformat").ToString)
                    AddParameter("@host", OleDbType.Char, 100, .Item("host").ToString)
                    AddParameter("@username", OleDbType.Char, 100, .Item("username").ToString)
                    AddParameter("@password", OleDbType.Char, 100, .Item("password").ToString)
                    AddParameter("@fromAdress", OleDbType.Char, 125, .Item("fromAdress").ToString)
                    ' smtp_server allows 200 characters, while host, username and password allow
                    ' 100 each.
                    AddParameter("@smtp_server", OleDbType.Char, 200, .Item("smtp_server").ToString)
                    ' smtp_port is passed as text to an Integer parameter, so the row must hold a
                    ' whole number there.
                    AddParameter("@smtp_port", OleDbType.Integer, 32, .Item("smtp_port").ToString)
                    ' is_default is sent as text of up to 125 characters.
                    AddParameter("@is_default", OleDbType.Char, 125, .Item("is_default").ToString)
                    ' id is passed without ToString, so it keeps the value stored in the row.
                    AddParameter("@id", OleDbType.Integer, 32, .Item("id"))
                End With
            ElseIf strMasterTag.ToUpper = "APP_RULES" Then
                ' disp_pos and applied are bound as Integer. name and value_data take up to 300
                ' characters each.
                SQL = "update App_Config set  disp_pos=?, applied=?, name=?, value_data=? where id=?"
                InitializeCommand(strDbtype)
                AddParameter("@disp_pos", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("disp_pos"))
                AddParameter("@applied", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("applied"))
                AddParameter("@name", OleDbType.Char, 300, Master.Tables("Master_info").Rows(0)("name"))
                ' The row column "value" feeds the table column value_data. As everywhere in this
                ' method, the name does not matter, only the position.
                AddParameter("@value", OleDbType.Char, 300, Master.Tables("Master_info").Rows(0)("value"))
                AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
            ElseIf strMasterTag.ToUpper = "TEMPLATE" Then
                ' Unlike EMAILCONFIQ, values here are passed as the row holds them, without
                ' ToString. A DBNull in the row is therefore not turned into an empty string in
                ' this branch, and the same holds for SMSCONFIQ and SMSAPI.
                SQL = "UPDATE tbl_TemplateConfig set name=?,short_name=?,Process_name=?,Template_tag=?,Process_tag=?,mailheader=?,remarks=? where id=?"
                InitializeCommand(strDbtype)
                With Master.Tables("Master_info").Rows(0)
                    AddParameter("@name", OleDbType.Char, 40, .Item("name"))
                    AddParameter("@short_name", OleDbType.Char, 40, .Item("short_name"))
                    AddParameter("@Process_name", OleDbType.Char, 40, .Item("Process_name"))
                    AddParameter("@Template_tag", OleDbType.Char, 40, .Item("Template_tag"))
                    AddParameter("@Process_tag", OleDbType.Char, 40, .Item("Process_tag"))
                    ' mailheader allows up to 1000 characters.
                    AddParameter("@mailheader", OleDbType.Char, 1000, .Item("mailheader"))
                    AddParameter("@remarks", OleDbType.Char, 200, .Item("remarks"))
                    AddParameter("@id", OleDbType.Integer, 32, .Item("id"))
                End With
            ElseIf strMasterTag.ToUpper = "SMSCONFIQ" Then
                ' Eight values fill the SET list, one more than TEMPLATE because of
                ' Authentication_tag, and id is the ninth placeholder.
                SQL = "update tbl_SmsSetup set name=?,short_name=?,process_name=?,Template_tag=?,Process_tag=?,Authentication_tag=?,sms_body=?,remarks=? where id=?"
                InitializeCommand(strDbtype)
                With Master.Tables("Master_info").Rows(0)
                    AddParameter("@name", OleDbType.Char, 50, .Item("name"))
                    AddParameter("@short_name", OleDbType.Char, 30, .Item("short_name"))
                    AddParameter("@Process_name", OleDbType.Char, 40, .Item("Process_name"))
                    AddParameter("@Template_tag", OleDbType.Char, 40, .Item("Template_tag"))
                    AddParameter("@Process_tag", OleDbType.Char, 40, .Item("Process_tag"))
                    AddParameter("@Authentication_tag", OleDbType.Char, 40, .Item("Authentication_tag"))
                    ' sms_body is limited to 160 characters.
                    AddParameter("@sms_body", OleDbType.Char, 160, .Item("sms_body"))
                    AddParameter("@remarks", OleDbType.Char, 200, .Item("remarks"))
                    AddParameter("@id", OleDbType.Integer, 32, .Item("id"))
                End With
            ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                ' api and message allow 500 characters each.
                SQL = "update tbl_sms_api set name=?,short_name=?,api=?,message=?,remarks=? where id=?"
                InitializeCommand(strDbtype)
                With Master.Tables("Master_info").Rows(0)
                    AddParameter("@name", OleDbType.Char, 50, .Item("name"))
                    AddParameter("@short_name", OleDbType.Char, 30, .Item("short_name"))
                    AddParameter("@api", OleDbType.Char, 500, .Item("api"))
                    AddParameter("@message", OleDbType.Char, 500, .Item("message"))
                    AddParameter("@remarks", OleDbType.Char, 200, .Item("remarks"))
                    AddParameter("@id", OleDbType.Integer, 32, .Item("id"))
                End With
            ElseIf strMasterTag.ToUpper = "REPORTTEMPLATE" Then
                ' Report templates are matched on template_id rather than id, and the key
                ' parameter is the last call.
                SQL = "update tbl_ReportTemplate set Name=?, SortName=?,Report_type=?,Remarks=?, Header=?,Subheader=? where template_id= ?"
                ' Header allows 100 characters and Subheader 200.
                InitializeCommand(strDbtype)
                With Master.Tables("Master_info").Rows(0)
                    AddParameter("@Name", OleDbType.Char, 100, .Item("Name"))
                    AddParameter("@SortName", OleDbType.Char, 50, .Item("SortName"))
                    AddParameter("@Report_type", OleDbType.Char, 50, .Item("Report_type"))
                    AddParameter("@Remarks", OleDbType.Char, 200, .Item("Remarks"))
                    AddParameter("@Header", OleDbType.Char, 100, .Item("Header"))
                    AddParameter("@Subheader", OleDbType.Char, 200, .Item("Subheader"))
                    AddParameter("@template_id", OleDbType.Integer, 32, .Item("template_id"))
                End With
            ElseIf strMasterTag.ToUpper = "BANKMST" Then
                ' cdate and cuser are taken from the row like every other column. The caller must
                ' send the stored creation values, or they are replaced by whatever the row holds.
                SQL = "update Bank_Master set bank_name=?,disp_name=?,ifsc_code=?,account_no=?,bank_add=?,country_id=?,state_id=?,city_id=?,pin_code=?,bank_phone_no=?,bank_email=?,bank_website=?,contact_name=?,contact_add=?,contact_mobile_no=?,contact_email=?,remarks=?,is_active=?,cdate=?,mdate=?,cuser=?,muser=? where id=? "
                ' Twenty-two columns are set and id is the twenty-third placeholder.
                InitializeCommand(strDbtype)
                AddParameter("@bank_name", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("bank_name"))
                AddParameter("@disp_name", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("disp_name"))
                AddParameter("@ifsc_code", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("ifsc_code"))
                AddParameter("@account_no", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("account_no"))
                AddParameter("@bank_add", OleDbType.Char, 200, Master.Tables("Master_info").Rows(0)("bank_add"))
                AddParameter("@country_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("country_id"))
                AddParameter("@state_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("state_id"))
                AddParameter("@city_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("city_id"))
                AddParameter("@pin_code", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("pin_code"))
                AddParameter("@bank_phone_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("bank_phone_no"))
                AddParameter("@bank_email", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("bank_email"))
                AddParameter("@bank_website", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("bank_website"))
                AddParameter("@contact_name", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("contact_name"))
                AddParameter("@contact_add", OleDbType.Char, 200, Master.Tables("Master_info").Rows(0)("contact_add"))
                AddParameter("@contact_mobile_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("contact_mobile_no"))
                AddParameter("@contact_email", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("contact_email"))
                AddParameter("@remarks", OleDbType.Char, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                AddParameter("@is_active", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("is_active"))
                ' cdate and mdate are bound as Date, and cuser and muser as Integer, in the same
                ' order as the SET list.
                AddParameter("@cdate", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("cdate"))
                AddParameter("@mdate", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("mdate"))
                AddParameter("@cuser", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                AddParameter("@muser", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("muser"))
                AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
            ElseIf strMasterTag.ToUpper = "SLABMST" Then
                ' max_amt is bound as Integer, so the row must hold a whole number there.
                SQL = "update slab_master set name=?,max_amt=?,calc_mode=?,calc_type=?,ded_type=?,formula_txt=?,formula_id=?,remarks=? where id=? "
                InitializeCommand(strDbtype)
                AddParameter("@name", OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("name"))
                AddParameter("@max_amt", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("max_amt"))
                AddParameter("@calc_mode", OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("calc_mode"))
                AddParameter("@calc_type", OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("calc_type"))
                AddParameter("@ded_type", OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("ded_type"))
                ' formula_txt allows 200 characters.
                AddParameter("@formula_txt", OleDbType.Char, 200, Master.Tables("Master_info").Rows(0)("formula_txt"))
                ' formula_id is bound as text, not as an integer, so it can hold more than one
                ' number.
                AddParameter("@formula_id", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("formula_id"))
                AddParameter("@remarks", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("remarks"))
                AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
            ElseIf strMasterTag.ToUpper = "PAYGRPMST" Then
                ' @id in the WHERE clause is bound by position, so the id parameter must stay the
                ' last call.
                SQL = "update paygroup_master set grp_name=?,app_date=?,alw_id=?,amount=?,remarks=? where id=@id "
                ' Five values fill the SET list. amount is bound as Integer and app_date as a
                ' Date.
                InitializeCommand(strDbtype)
                AddParameter("@grp_name", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("grp_name"))
                AddParameter("@app_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("app_date"))
                AddParameter("@alw_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("alw_id"))
                AddParameter("@amount", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("amount"))
                AddParameter("@remarks", OleDbType.Char, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
            ElseIf strMasterTag.ToUpper = "CALC_MONTH" Then
                ' att_month and mdate are sent as dates, while isCalcMonth and IsCalcSalary are
                ' sent as integers. id goes last for the WHERE clause.
                SQL = "update calc_month set att_month=?,isCalcMonth=?,muser=?,mdate=?,IsCalcSalary=? where id=?"
                ' att_month is bound as a full Date, not as a month number.
                InitializeCommand(strDbtype)
                AddParameter("@att_month", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("att_month"))
                AddParameter("@isCalcMonth", OleDbType.Integer, 50, Master.Tables("Master_info").Rows(0)("isCalcMonth"))
                AddParameter("@muser", OleDbType.Integer, 50, Master.Tables("Master_info").Rows(0)("muser"))
                AddParameter("@mdate", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("mdate"))
                ' The parameter is named isCalcSalary while the column is IsCalcSalary; only
                ' position counts for binding. A DataRow column lookup falls back to a
                ' case-insensitive match, so a row column spelt IsCalcSalary is also found.
                AddParameter("@isCalcSalary", OleDbType.Integer, 50, Master.Tables("Master_info").Rows(0)("isCalcSalary"))
                AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
            ElseIf strMasterTag.ToUpper = "COMPOFF_ENTRY" Then
                ' A comp-off edit queues the same two statements as LEAVE_ENTRY, so the entry and
                ' the balance move together in arrQuery.
                InitializeCommandArray()
                ' The SQL text and the thirteen parameters before id match the LEAVE_ENTRY branch
                ' exactly. A change to one of these statements has to be repeated in the other for
                ' the two edits to stay alike.
                SQL = "update emp_leave_entry set employee_id=?,leave_group=?,leave_id=?,leave_from=?,leave_till=?,leave_status=?,taken=?,is_approved=?, approval_id=?,reason=?,remarks=?,start_time=?,end_time=? where id=?"
                InitializeCommand(strDbtype)
                AddParameter("@employee_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                AddParameter("@leave_group", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("leave_group"))
                AddParameter("@leave_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("leave_id"))
                AddParameter("@leave_from", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("leave_from"))
                AddParameter("@leave_till", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("leave_till"))
                AddParameter("@leave_status", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("leave_status"))
                AddParameter("@taken", OleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0)("taken"))
                AddParameter("@is_approved", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("is_approved"))
                AddParameter("@approval_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("approval_id"))
                AddParameter("@reason", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("reason"))
                AddParameter("@remarks", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("remarks"))
                AddParameter("@start_time", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("start_time"))
                AddParameter("@end_time", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("end_time"))
                AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
                arrQuery.Add(AccessCommand)
                AccessCommand = Nothing
                ' This uses the same arithmetic as the leave entry: (balance + pre_taken) - taken.
                ' For example, (4 + 1) - 1 leaves 4 unchanged.
                SQL = "update emp_leave set balance=((balance + ?) - ?) where employee_id=? and leave_id=?"
                ' This statement has no for_year condition, unlike the LEAVE_ENTRY balance update.
                ' The adjustment applies to every emp_leave row for that employee and leave_id, so
                ' with rows for two years each changes by pre_taken minus taken.
                InitializeCommand(strDbtype)
                ' pre_taken again fills the first placeholder and taken the second, giving
                ' (balance + pre_taken) - taken.
                AddParameter("@pre_taken", OleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0)("pre_taken"))
                AddParameter("@taken", OleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0)("taken"))
                AddParameter("@employee_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                AddParameter("@leave_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("leave_id"))
                ' After this add, arrQuery ends with the entry followed by the balance update, and
                ' AccessCommand still refers to the balance command because it is not cleared
                ' here.
                arrQuery.Add(AccessCommand)
            End If
        Catch ex As Exception
            ' Callers receive a plain Exception with the same message. The caught exception's own
            ' type and stack trace are not kept; only its inner exception is passed on.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region




#End Region

End Class
