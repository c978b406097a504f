Imports DALWorkforce.DalModuleFunction


Partial Public Class DalCommonMaster
    Inherits DALBase


#Region "Function Add Master"
    ''' <summary>
    ''' Saves one new record of the kind named by strMasterTag, taking every value from the first
    ''' row of the "Master_info" table in Master. Any further rows are ignored, so a caller saving
    ''' several records calls this once per record. strDbType picks the path. "SQL" is the default
    ''' and builds the command here. "ACCESS" hands off to AddMaster_Access, and any other value
    ''' goes to AddMaster_Oracle. The result is what ExecuteStoredProcedure reports, or what
    ''' AddMaster_Multiple reports for Access leave entries.
    ''' </summary>
    Public Function AddMaster(ByVal Master As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean
        ' Every step, from testing strDbType to running the command, happens inside this Try. If
        ' strDbType or strMasterTag is Nothing, the first .Trim or .ToUpper on it throws
        ' NullReferenceException, and the Catch turns that into an exception for the caller. A
        ' False result never comes from a failure here. It can only come from
        ' ExecuteStoredProcedure, or from AddMaster_Multiple on the Access leave path.
        Try

            ' The default is "SQL". The value is trimmed and upper-cased here, so " sql " still
            ' takes this path.
            If strDbType.Trim.ToUpper = "SQL" Then

                ' The tag is upper-cased before each test, so its case does not matter. It is not
                ' trimmed, so a tag with surrounding spaces matches no branch. The tests run top
                ' to bottom and the first match wins.
                If strMasterTag.ToUpper = "EMPMST" Then
                    ' Arguments after the procedure name in an exec statement are matched by
                    ' position, not by name. This list must therefore keep the exact order of the
                    ' procedure's own parameter declarations. Adding, dropping or moving one name
                    ' here without the same change in the procedure shifts every later value into
                    ' the wrong parameter. The AddParameter calls below bind by name, so their
                    ' order does not matter.
                    SQL = "exec [SP_Add_Employees] @employee_id,@employee_code,@employee_fname,@employee_lname,@gender,@comp_id,@branch_id,@department_id,@designation_id,@grade_id,@category_id,@birth_date,@join_date,@confirm_date,@resig_date,@left_date,@retire_date,@birth_Place,@card_no,@EmployeeRFIDNumber,@employment_type,@EmployeeDevicePassword,@EmployeeDeviceGroup,@father_fname,@father_lname,@monther_fname,@monther_lname,@res_address1,@res_address2,@res_country_id,@res_state_id,@res_city_id,@res_pincode,@per_address1,@per_address2,@per_country_id,@per_state_id,@per_city_id,@per_pincode,@res_phone_no,@res_mobile_no,@email,@bloodgroup,@physical_status,@extension_no,@login_name,@login_password,@holiday_group,@leave_group,@paygroup_id,@shift_groupid,@ot_alwd,@ot_grp_id,@bonus_alwd,@bonus_grp_id,@shift_roasterid,@marital_status,@nationality,@religion,@Social_Status,@machine_no,@bank_account,@bank_name,@bank_branch_name,@code_ifsc,@reason_resign,@pf_alwd,@pf_no,@esi_alwd,@esi_no,@Marriage_Date,@Emergency_No,@spouse_fname,@spouse_Lname,@passport_no,@passport_valid_dt,@drive_licence_no,@drive_licence_date,@drive_badge_Number,@drive_badge_exp_date,@Election_card_number,@Emp_Height_cms,@Emp_identy_mark,@Emp_DoctorName,@Emp_lwf_number,@Total_child,@Total_child_studying,@shift_id,@dev_admin,@is_active,@allowed_location,@mode_of_payment,@autoshift_alwd,@Compoff_alwd,@deleted,@probation_month,@aadhar_no"

                    ' Every branch sets SQL first, then calls InitializeCommand, then adds
                    ' parameters. A new branch needs the same order.
                    Call InitializeCommand(strDbType)

                    ' Every value comes from Rows(0) of "Master_info". If the table is missing,
                    ' Tables returns Nothing and this line throws NullReferenceException. An empty
                    ' table throws IndexOutOfRangeException, and a missing column throws
                    ' ArgumentException. All of these reach the Catch at the end. Values pass to
                    ' AddParameter exactly as they sit in the row, so a DBNull in the row reaches
                    ' it unchanged.
                    Call AddParameter("@employee_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                    ' employee_code is a text value separate from the numeric employee_id above.
                    ' Both come from the caller's row, and this method checks neither for
                    ' uniqueness before the procedure runs. Any duplicate handling is left to the
                    ' procedure and the table.
                    Call AddParameter("@employee_code", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("employee_code"))
                    Call AddParameter("@employee_fname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("employee_fname"))
                    Call AddParameter("@employee_lname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("employee_lname"))
                    ' gender is declared as up to ten characters of text, so the row holds a word
                    ' or short code here rather than a number. The procedure receives it as given.
                    Call AddParameter("@gender", SqlDbType.NVarChar, 10, Master.Tables("Master_info").Rows(0)("gender"))
                    ' The five organisation ids, comp_id through category_id, all go as Int. Each
                    ' row value must therefore be a whole number or DBNull. A text value such as a
                    ' department's name in any of these columns cannot be sent as Int.
                    Call AddParameter("@comp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("comp_id"))
                    Call AddParameter("@branch_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("branch_id"))
                    Call AddParameter("@department_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("department_id"))
                    Call AddParameter("@designation_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("designation_id"))
                    Call AddParameter("@grade_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("grade_id"))
                    Call AddParameter("@category_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("category_id"))
                    ' The six dates from birth_date to retire_date go as DateTime and are read as
                    ' six separate columns. A row for a working employee must still have
                    ' resig_date, left_date and retire_date columns even when they are empty, or
                    ' the read throws before anything is sent.
                    Call AddParameter("@birth_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("birth_date"))
                    Call AddParameter("@join_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("join_date"))
                    Call AddParameter("@confirm_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("confirm_date"))
                    Call AddParameter("@resig_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("resig_date"))
                    Call AddParameter("@left_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("left_date"))
                    Call AddParameter("@retire_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("retire_date"))
                    Call AddParameter("@birth_Place", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("birth_Place"))
                    ' card_no and EmployeeRFIDNumber are two separate text values. The RFID number
                    ' is allowed up to 100 characters, twice the 50 of the card number. Keeping
                    ' them apart lets an employee hold one without the other.
                    Call AddParameter("@card_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("card_no"))
                    Call AddParameter("@EmployeeRFIDNumber", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("EmployeeRFIDNumber"))
                    Call AddParameter("@employment_type", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("employment_type"))
                    ' EmployeeDevicePassword and EmployeeDeviceGroup are read from the row like
                    ' every other value and passed on as text. Nothing in this method reads from
                    ' or writes to any device; these values only reach the procedure.
                    Call AddParameter("@EmployeeDevicePassword", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("EmployeeDevicePassword"))
                    Call AddParameter("@EmployeeDeviceGroup", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("EmployeeDeviceGroup"))
                    ' The four parent-name parts use the spellings father_fname, father_lname,
                    ' monther_fname and monther_lname. The row column, the AddParameter name and
                    ' the exec list above must keep "monther" exactly as written, or the read or
                    ' the binding fails.
                    Call AddParameter("@father_fname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("father_fname"))
                    Call AddParameter("@father_lname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("father_lname"))
                    Call AddParameter("@monther_fname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("monther_fname"))
                    Call AddParameter("@monther_lname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("monther_lname"))
                    ' The residence address has two 100-character lines, country, state and city
                    ' as Int ids, and a 20-character pincode. The permanent address below repeats
                    ' the same five-part shape with per_ in place of res_.
                    Call AddParameter("@res_address1", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("res_address1"))
                    Call AddParameter("@res_address2", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("res_address2"))
                    Call AddParameter("@res_country_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("res_country_id"))
                    Call AddParameter("@res_state_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("res_state_id"))
                    Call AddParameter("@res_city_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("res_city_id"))
                    ' Pincodes go as VarChar rather than NVarChar, so they travel as non-Unicode
                    ' text. Because the value is text and not a number, a pincode with a leading
                    ' zero keeps that zero.
                    Call AddParameter("@res_pincode", SqlDbType.VarChar, 20, Master.Tables("Master_info").Rows(0)("res_pincode"))
                    ' The per_ set is read on its own, independently of the res_ set. Nothing here
                    ' copies one address into the other when the two are the same, so the caller
                    ' must fill both sets in the row, even with identical values.
                    Call AddParameter("@per_address1", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("per_address1"))
                    Call AddParameter("@per_address2", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("per_address2"))
                    Call AddParameter("@per_country_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("per_country_id"))
                    Call AddParameter("@per_state_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("per_state_id"))
                    Call AddParameter("@per_city_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("per_city_id"))
                    Call AddParameter("@per_pincode", SqlDbType.VarChar, 20, Master.Tables("Master_info").Rows(0)("per_pincode"))
                    ' Phone, mobile and e-mail are stored as text exactly as the row gives them.
                    ' This method checks none of them for format; a malformed e-mail reaches the
                    ' procedure unchanged.
                    Call AddParameter("@res_phone_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("res_phone_no"))
                    Call AddParameter("@res_mobile_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("res_mobile_no"))
                    Call AddParameter("@email", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("email"))
                    ' This goes as Int, so the row must hold a number here, not a blood group's
                    ' text. The same holds for nationality, religion and Social_Status below.
                    Call AddParameter("@bloodgroup", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("bloodgroup"))
                    ' physical_status and marital_status are text of up to 30 characters each. The
                    ' bloodgroup, nationality, religion and Social_Status values around them go as
                    ' Int codes instead, so the two kinds must not be mixed up in the row.
                    Call AddParameter("@physical_status", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("physical_status"))
                    Call AddParameter("@extension_no", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("extension_no"))
                    ' The login name and password come from the same row as the personal details.
                    ' This method passes them to the procedure without change, in the same call
                    ' that creates the employee, so a separate login save is not part of this
                    ' path.
                    Call AddParameter("@login_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("login_name"))
                    Call AddParameter("@login_password", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("login_password"))
                    ' holiday_group, leave_group, paygroup_id and shift_groupid each link the new
                    ' employee to a group by an Int id. All four are sent on every save, so the
                    ' row needs all four columns even if some are DBNull.
                    Call AddParameter("@holiday_group", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("holiday_group"))
                    Call AddParameter("@leave_group", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("leave_group"))
                    Call AddParameter("@paygroup_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("paygroup_id"))
                    Call AddParameter("@shift_groupid", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("shift_groupid"))
                    ' Each allowance pairs a three-character flag with a group id: ot_alwd with
                    ' ot_grp_id, and bonus_alwd with bonus_grp_id. Both halves are always sent. A
                    ' row that disallows overtime still needs an ot_grp_id column, even if it
                    ' holds DBNull.
                    Call AddParameter("@ot_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("ot_alwd"))
                    Call AddParameter("@ot_grp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("ot_grp_id"))
                    Call AddParameter("@bonus_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("bonus_alwd"))
                    Call AddParameter("@bonus_grp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("bonus_grp_id"))
                    ' The parameter and the row column are both spelled shift_roasterid, and the
                    ' exec list above uses the same spelling. A rename must change all three
                    ' together, plus the procedure's own declaration.
                    Call AddParameter("@shift_roasterid", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("shift_roasterid"))
                    Call AddParameter("@marital_status", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("marital_status"))
                    Call AddParameter("@nationality", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("nationality"))
                    Call AddParameter("@religion", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("religion"))
                    Call AddParameter("@Social_Status", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("Social_Status"))
                    ' machine_no is text, so a value such as "01" keeps its leading zero instead
                    ' of becoming 1.
                    Call AddParameter("@machine_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("machine_no"))
                    ' The bank details are four text values. bank_account is text, so long account
                    ' numbers and leading zeros survive intact. The IFSC code follows as its own
                    ' 30-character value.
                    Call AddParameter("@bank_account", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("bank_account"))
                    Call AddParameter("@bank_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("bank_name"))
                    Call AddParameter("@bank_branch_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("bank_branch_name"))
                    Call AddParameter("@code_ifsc", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("code_ifsc"))
                    ' reason_resign is sent for every new employee, including one who has not
                    ' resigned. The row must carry the column either way, typically with an empty
                    ' value for a current employee.
                    Call AddParameter("@reason_resign", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("reason_resign"))
                    ' PF and ESI each arrive as a three-character allow flag followed by a
                    ' 30-character number. The EMP_PF and EMP_ESIC branches below send pf_alwd,
                    ' pf_no, esi_alwd and esi_no under the same names for their own tables.
                    Call AddParameter("@pf_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("pf_alwd"))
                    Call AddParameter("@pf_no", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("pf_no"))
                    Call AddParameter("@esi_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("esi_alwd"))
                    Call AddParameter("@esi_no", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("esi_no"))
                    ' Marriage_Date goes as DateTime like the other dates. For an unmarried
                    ' employee, the row value is passed exactly as it stands.
                    Call AddParameter("@Marriage_Date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("Marriage_Date"))
                    Call AddParameter("@Emergency_No", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("Emergency_No"))
                    Call AddParameter("@spouse_fname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("spouse_fname"))
                    Call AddParameter("@spouse_Lname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("spouse_Lname"))
                    ' Passport, driving licence and driving badge each pair a text number with a
                    ' DateTime. All six are read as separate columns, so the row needs every one
                    ' of them even when the employee has none of these documents.
                    Call AddParameter("@passport_no", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("passport_no"))
                    Call AddParameter("@passport_valid_dt", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("passport_valid_dt"))
                    Call AddParameter("@drive_licence_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("drive_licence_no"))
                    Call AddParameter("@drive_licence_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("drive_licence_date"))
                    Call AddParameter("@drive_badge_Number", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("drive_badge_Number"))
                    Call AddParameter("@drive_badge_exp_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("drive_badge_exp_date"))
                    Call AddParameter("@Election_card_number", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("Election_card_number"))
                    ' Height goes as Decimal rather than Int, so the parameter type does not force
                    ' a fractional height such as 172.5 to a whole number.
                    Call AddParameter("@Emp_Height_cms", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("Emp_Height_cms"))
                    Call AddParameter("@Emp_identy_mark", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("Emp_identy_mark"))
                    Call AddParameter("@Emp_DoctorName", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("Emp_DoctorName"))
                    Call AddParameter("@Emp_lwf_number", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("Emp_lwf_number"))
                    ' Total_child and Total_child_studying are sent as two independent Int values.
                    ' Nothing here checks that the second does not exceed the first, so a row with
                    ' 2 and 3 is sent as given.
                    Call AddParameter("@Total_child", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("Total_child"))
                    Call AddParameter("@Total_child_studying", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("Total_child_studying"))
                    ' shift_id names one shift for the employee. It is sent alongside
                    ' shift_groupid and shift_roasterid above, and all three go on every save
                    ' whatever the row holds.
                    Call AddParameter("@shift_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("shift_id"))
                    ' dev_admin is text of up to ten characters, not a Bit like deleted below, so
                    ' the row holds a word or code here.
                    Call AddParameter("@dev_admin", SqlDbType.NVarChar, 10, Master.Tables("Master_info").Rows(0)("dev_admin"))
                    Call AddParameter("@is_active", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("is_active"))
                    ' allowed_location is the widest value in this branch at 300 characters. It is
                    ' sent as non-Unicode VarChar, as is mode_of_payment on the next line.
                    Call AddParameter("@allowed_location", SqlDbType.VarChar, 300, Master.Tables("Master_info").Rows(0)("allowed_location"))
                    Call AddParameter("@mode_of_payment", SqlDbType.VarChar, 20, Master.Tables("Master_info").Rows(0)("mode_of_payment"))
                    Call AddParameter("@autoshift_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("autoshift_alwd"))
                    ' Every employee saved through this path starts with comp-off not allowed,
                    ' whatever the row holds; the row's Compoff_alwd column is never read. Flags
                    ' of this kind are short text such as "No", which is why the declared size is
                    ' 3.
                    Call AddParameter("@Compoff_alwd", SqlDbType.NVarChar, 3, "No")
                    ' Unlike is_active above, which goes as Int, deleted goes as Bit, so the row
                    ' needs a value that converts to a Boolean.
                    Call AddParameter("@deleted", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0)("deleted"))
                    ' probation_month goes as Int, so it holds a count rather than a date.
                    Call AddParameter("@probation_month", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("probation_month"))
                    ' aadhar_no is text of up to 100 characters, so every digit, including any
                    ' leading zero, is kept.
                    Call AddParameter("@aadhar_no", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("aadhar_no"))
                ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" _
                Or strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" _
                Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" Or strMasterTag.ToUpper = "NATIONALITY" _
                Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "ROLE" Or strMasterTag.ToUpper = "REPORTGROUPMASTER" Or strMasterTag.ToUpper = "LOANTYPE" Or strMasterTag.ToUpper = "RELATIONSHIP" Then
                    ' One table holds all of these lookup kinds. The kind a row belongs to comes
                    ' from the row's own tag_type value, not from strMasterTag, so the caller must
                    ' put the matching tag into the row. All eight columns are sent for every
                    ' kind. The row must therefore carry without_pay, is_maternity and
                    ' leave_tag_id columns even for a department or a grade, or the reads below
                    ' throw.
                    SQL = "insert into emp_common_master (id,name,tag_type,remarks,disp_name,without_pay,is_maternity,leave_tag_id) values (@id,@name,@tag_type,@remarks,@disp_name,@without_pay,@is_maternity,@leave_tag_id)"
                    Call InitializeCommand(strDbType)
                    ' The caller supplies the id in the row. This method neither generates it nor
                    ' checks for an existing row with the same id. Two saves with id 5 both
                    ' attempt the insert, and what happens to the second rests on the table's own
                    ' constraints.
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    ' name allows 100 characters, while tag_type below allows only 20. A tag_type
                    ' longer than 20 characters does not fit the declared size.
                    Call AddParameter("@name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("name"))
                    Call AddParameter("@tag_type", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("tag_type"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                    Call AddParameter("@disp_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("disp_name"))
                    ' without_pay and is_maternity are three-character flags, and leave_tag_id is
                    ' an Int. All three are sent for every kind in this branch, whatever kind the
                    ' row describes.
                    Call AddParameter("@without_pay", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("without_pay"))
                    Call AddParameter("@is_maternity", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("is_maternity"))
                    Call AddParameter("@leave_tag_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("leave_tag_id"))

                ElseIf strMasterTag.ToUpper = "BRANCH" Then
                    ' Branch-level PF and ESIC registration details are saved in the same row as
                    ' the address, and COMPMST stores the same set for the company. auto_series,
                    ' prefix, suffix, start_no, numeric_width and pad_char are stored as given;
                    ' nothing here builds or checks a number from them.
                    SQL = "insert into branch_master (id,name,addressL1,addressL2,country_id,state_id,city_id,pin_code,branch_phoneno,branch_mobileno,branch_email,remarks,auto_series,prefix,suffix,start_no,numeric_width,pad_char,pf_alwd,pf_no,pf_startfrom,pf_office,esic_alwd,esic_no,esic_startfrom,esic_office) values (@id,@name,@addressL1,@addressL2,@country_id,@state_id,@city_id,@pin_code,@branch_phoneno,@branch_mobileno,@branch_email,@remarks,@auto_series,@prefix,@suffix,@start_no,@numeric_width,@pad_char,@pf_alwd,@pf_no,@pf_startfrom,@pf_office,@esic_alwd,@esic_no,@esic_startfrom,@esic_office)"
                    Call InitializeCommand(strDbType)
                    ' As in the lookup branch, the caller chooses the branch id, and no check for
                    ' an existing id happens here.
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    Call AddParameter("@name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("name"))
                    Call AddParameter("@addressL1", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("addressL1"))
                    Call AddParameter("@addressL2", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("addressL2"))
                    ' The branch address names its country, state and city by Int id.
                    ' company_Detail in the COMPMST branch takes them as names instead, so the two
                    ' rows need differently typed values for the same idea.
                    Call AddParameter("@country_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("country_id"))
                    Call AddParameter("@state_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("state_id"))
                    Call AddParameter("@city_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("city_id"))
                    ' pin_code is NVarChar here, while the employee branch sends its pincodes as
                    ' VarChar.
                    Call AddParameter("@pin_code", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("pin_code"))
                    Call AddParameter("@branch_phoneno", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("branch_phoneno"))
                    Call AddParameter("@branch_mobileno", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("branch_mobileno"))
                    Call AddParameter("@branch_email", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("branch_email"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                    Call AddParameter("@auto_series", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("auto_series"))
                    Call AddParameter("@prefix", SqlDbType.NVarChar, 10, Master.Tables("Master_info").Rows(0)("prefix"))
                    Call AddParameter("@suffix", SqlDbType.NVarChar, 10, Master.Tables("Master_info").Rows(0)("suffix"))
                    Call AddParameter("@start_no", SqlDbType.Int, 16, Master.Tables("Master_info").Rows(0)("start_no"))
                    Call AddParameter("@numeric_width", SqlDbType.Int, 16, Master.Tables("Master_info").Rows(0)("numeric_width"))
                    ' Only one character is declared for the padding character.
                    Call AddParameter("@pad_char", SqlDbType.NVarChar, 1, Master.Tables("Master_info").Rows(0)("pad_char"))
                    ' The PF block sends an allow flag, a number, a start date and an office, and
                    ' the ESIC block below sends the same four in the same shapes. The COMPMST
                    ' branch sends the same eight names for the company row.
                    Call AddParameter("@pf_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("pf_alwd"))
                    Call AddParameter("@pf_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("pf_no"))
                    ' pf_startfrom and esic_startfrom below go as DateTime, so the row must hold
                    ' dates or DBNull in both.
                    Call AddParameter("@pf_startfrom", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("pf_startfrom"))
                    Call AddParameter("@pf_office", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("pf_office"))
                    Call AddParameter("@esic_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("esic_alwd"))
                    Call AddParameter("@esic_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("esic_no"))
                    Call AddParameter("@esic_startfrom", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("esic_startfrom"))
                    Call AddParameter("@esic_office", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("esic_office"))
                ElseIf strMasterTag.ToUpper = "COUNTRY" Or strMasterTag.ToUpper = "STATE" Or strMasterTag.ToUpper = "CITY" Then
                    ' Countries, states and cities share one table. The row's tag_type tells the
                    ' three apart, and parent_id is stored as given without any check here that it
                    ' names an existing row.
                    SQL = "insert into country_state_city (id,name,parent_id,tag_type,remarks, pin_code,std_code) values (@id,@name,@parent_id,@tag_type,@remarks, @pin_code,@std_code)"
                    Call InitializeCommand(strDbType)
                    ' Countries, states and cities share one id column in this table. A given id
                    ' therefore names only one of the three, whichever tag_type the row carries.
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    Call AddParameter("@name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("name"))
                    ' A top-level country still needs a parent_id column in the row. Whatever it
                    ' holds, DBNull or a number, is stored.
                    Call AddParameter("@parent_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("parent_id"))
                    Call AddParameter("@tag_type", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("tag_type"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                    ' pin_code and std_code are sent for all three kinds, so a country or state
                    ' row also needs both columns, even if they are empty.
                    Call AddParameter("@pin_code", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("pin_code"))
                    Call AddParameter("@std_code", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("std_code"))
                ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                    ' shift_minute, expected_minute, halfday_minwork and the grace values are
                    ' stored exactly as the row holds them. None of them is worked out from
                    ' shift_start, shift_end or halfday_end here, so a mismatch between them is
                    ' not caught.
                    SQL = "insert into shift_master (id,name,disp_name,shift_start,shift_end,shift_minute,expected_minute,totalbreak_no,apply_month,shift_status,halfday_end,halfday_minwork,grace_before,grace_after) values (@id,@name,@disp_name,@shift_start,@shift_end,@shift_minute,@expected_minute,@totalbreak_no,@apply_month,@shift_status,@halfday_end,@halfday_minwork,@grace_before,@grace_after)"
                    Call InitializeCommand(strDbType)
                    ' The shift id comes from the row, and no existing-id check is made.
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    Call AddParameter("@name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("name"))
                    Call AddParameter("@disp_name", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("disp_name"))
                    ' shift_start and shift_end go as full DateTime values, so any date part the
                    ' row carries is stored along with the time. A shift from 22:00 to 06:00 is
                    ' stored as the two values given; nothing here moves the end to the next day.
                    Call AddParameter("@shift_start", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("shift_start"))
                    Call AddParameter("@shift_end", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("shift_end"))
                    ' shift_minute and expected_minute go as Int and are taken from the row, not
                    ' from the start and end times. An eight-hour shift needs 480 supplied by the
                    ' caller if the values are meant in minutes.
                    Call AddParameter("@shift_minute", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("shift_minute"))
                    Call AddParameter("@expected_minute", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("expected_minute"))
                    ' totalbreak_no is a count of breaks as Int. The breaks themselves are not
                    ' saved in this branch.
                    Call AddParameter("@totalbreak_no", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("totalbreak_no"))
                    ' apply_month goes as DateTime, so a month is passed as a full date value.
                    Call AddParameter("@apply_month", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("apply_month"))
                    ' The shift status is a single character.
                    Call AddParameter("@shift_status", SqlDbType.Char, 1, Master.Tables("Master_info").Rows(0)("shift_status"))
                    Call AddParameter("@halfday_end", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("halfday_end"))
                    ' halfday_minwork, grace_before and grace_after go as Int. Each is sent
                    ' exactly as the row holds it.
                    Call AddParameter("@halfday_minwork", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("halfday_minwork"))
                    Call AddParameter("@grace_before", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("grace_before"))
                    Call AddParameter("@grace_after", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("grace_after"))
                ElseIf strMasterTag.ToUpper = "SHIFTGROUP" Then
                    ' Shift groups share emp_common_master with the lookup kinds above but send
                    ' only four columns. The remaining columns get whatever the table supplies for
                    ' omitted columns. The row's tag_type again decides how the row is classed.
                    SQL = "insert into emp_common_master (id,name,tag_type,disp_name) values (@id,@name,@tag_type,@disp_name)"
                    Call InitializeCommand(strDbType)
                    ' The shift group's id lives in the same id column as departments, grades and
                    ' the other lookup kinds, because all of them insert into emp_common_master.
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    Call AddParameter("@name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("name"))
                    Call AddParameter("@tag_type", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("tag_type"))
                    ' disp_name is declared as 20 characters here, but the lookup branch writing
                    ' the same table declares 100.
                    Call AddParameter("@disp_name", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("disp_name"))

                ElseIf strMasterTag.ToUpper = "SHIFTGROUPDTL" Then
                    ' Each call adds one grp_id and master_id pair along with the row's tag_type
                    ' and applicable_month. Several calls are needed to fill a group.
                    SQL = "insert into grp_master_assign (grp_id,master_id,tag_type,applicable_month) values (@grp_id,@master_id,@tag_type,@applicable_month)"
                    Call InitializeCommand(strDbType)
                    ' grp_id names the group and master_id the member. Neither is checked here
                    ' against the rows they point to.
                    Call AddParameter("@grp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("grp_id"))
                    Call AddParameter("@master_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("master_id"))
                    Call AddParameter("@tag_type", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("tag_type"))
                    ' applicable_month goes as DateTime. Each call stores the month given, and
                    ' nothing here replaces an earlier row for the same grp_id and master_id.
                    Call AddParameter("@applicable_month", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("applicable_month"))
                ElseIf strMasterTag.ToUpper = "EMP_Q" Then
                    ' No id is sent here. Each call adds one qualification for the given
                    ' employee_id, and passing_year goes as text, not as a number or date.
                    SQL = "insert into qualification (employee_id,class_id,college_name,marks_obtained,grade_obtained,passing_year) values (@employee_id,@class_id,@college_name,@marks_obtained,@grade_obtained,@passing_year)"
                    Call InitializeCommand(strDbType)
                    ' employee_id links the qualification to an employee, and nothing here checks
                    ' that the employee exists.
                    Call AddParameter("@employee_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                    Call AddParameter("@class_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("class_id"))
                    Call AddParameter("@college_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("college_name"))
                    ' marks_obtained goes as Int, while grade_obtained is text of up to 10
                    ' characters. Both are always sent, so the row needs both columns even if only
                    ' one applies.
                    Call AddParameter("@marks_obtained", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("marks_obtained"))
                    Call AddParameter("@grade_obtained", SqlDbType.NVarChar, 10, Master.Tables("Master_info").Rows(0)("grade_obtained"))
                    Call AddParameter("@passing_year", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("passing_year"))
                ElseIf strMasterTag.ToUpper = "EMP_E" Then
                    ' total_exp goes as Decimal, so part years are kept, while annual_salary goes
                    ' as Int.
                    SQL = "insert into experience (employee_id,previous_company,designation,total_exp,annual_salary,reason_resign) values (@employee_id,@previous_company,@designation,@total_exp,@annual_salary,@reason_resign)"
                    Call InitializeCommand(strDbType)
                    ' No id is sent. Each call adds one previous job for the employee, and several
                    ' calls build the history.
                    Call AddParameter("@employee_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                    Call AddParameter("@previous_company", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("previous_company"))
                    Call AddParameter("@designation", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("designation"))
                    Call AddParameter("@total_exp", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0)("total_exp"))
                    ' annual_salary goes as Int, so the parameter type does not carry a fractional
                    ' amount.
                    Call AddParameter("@annual_salary", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("annual_salary"))
                    Call AddParameter("@reason_resign", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("reason_resign"))
                ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then
                    ' This saves the roster header only. Its days are saved one per call through
                    ' ROSTERDETAILS.
                    SQL = "insert into roster_master(id,name,category_id,shift_grp_id,pattern_type,start_date,end_date,first_weekly_off,second_weekly_off,on_days,days_status) values(@id,@name,@category_id,@shift_grp_id,@pattern_type,@start_date,@end_date,@first_weekly_off,@second_weekly_off,@on_days,@days_status)"
                    Call InitializeCommand(strDbType)
                    ' This id is the value that ROSTERDETAILS rows send as roster_id, and the
                    ' value that SHIFT_SCHEDULE later filters roster_tra on.
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    Call AddParameter("@name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("name"))
                    ' category_id and shift_grp_id tie the roster to a category and a shift group
                    ' by Int id. Neither id is checked here.
                    Call AddParameter("@category_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("category_id"))
                    Call AddParameter("@shift_grp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("shift_grp_id"))
                    Call AddParameter("@pattern_type", SqlDbType.NVarChar, 40, Master.Tables("Master_info").Rows(0)("pattern_type"))
                    ' start_date and end_date go as DateTime. Nothing here checks that the
                    ' ROSTERDETAILS days saved later fall between them.
                    Call AddParameter("@start_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("start_date"))
                    Call AddParameter("@end_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("end_date"))
                    ' first_weekly_off and Second_weekly_off are text, so a weekday is stored as
                    ' whatever name or code the row gives, not as a number.
                    Call AddParameter("@first_weekly_off", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("first_weekly_off"))
                    Call AddParameter("@Second_weekly_off", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("Second_weekly_off"))
                    Call AddParameter("@on_days", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("on_days"))
                    ' days_status allows 100 characters, five times the 20 of on_days.
                    Call AddParameter("@days_status", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("days_status"))
                ElseIf strMasterTag.ToUpper = "ROSTERDETAILS" Then
                    ' Each call saves one day of a roster. SHIFT_SCHEDULE later copies all of a
                    ' roster's rows into employee schedules, so every day of a roster needs saving
                    ' before any employee is scheduled on it. Days added afterwards do not reach
                    ' schedules already created.
                    SQL = "insert into roster_tra(shift_id,roster_id,month_date,day_status,work_status) values(@shift_id,@roster_id,@month_date,@day_status,@work_status)"
                    Call InitializeCommand(strDbType)
                    ' Each day row carries its own shift_id. SHIFT_SCHEDULE copies this one value
                    ' into the shift_id, curr_shift_id and pre_shift_id columns of every matching
                    ' employee schedule row.
                    Call AddParameter("@shift_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("shift_id"))
                    Call AddParameter("@roster_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("roster_id"))
                    ' month_date names the day this row covers. SHIFT_SCHEDULE copies it into
                    ' emp_shift_schedule.month_date.
                    Call AddParameter("@month_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("month_date"))
                    ' day_status goes as Int here, while work_status below is text of up to 40
                    ' characters.
                    Call AddParameter("@day_status", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("day_status"))
                    Call AddParameter("@work_status", SqlDbType.NVarChar, 40, Master.Tables("Master_info").Rows(0)("work_status"))
                ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then
                    ' Each call saves one holiday on one date. Grouping holidays is done
                    ' separately through HOLIDAYGROUP.
                    SQL = "insert into holiday_master (id,name,date,category,remarks) values (@id,@name,@date,@category,@remarks)"
                    Call InitializeCommand(strDbType)
                    ' The holiday's id is the value HOLIDAYGROUP rows send as holiday_id to place
                    ' this holiday in a group.
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    Call AddParameter("@name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("name"))
                    ' date goes as DateTime. Two holidays on the same date take two separate calls
                    ' with two ids.
                    Call AddParameter("@date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("date"))
                    ' category is text of up to 30 characters.
                    Call AddParameter("@category", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("category"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                ElseIf strMasterTag.ToUpper = "HOLIDAYGROUP" Then
                    ' The insert adds one row for this holiday_id. The update then rewrites
                    ' group_name and remarks on every row with the same id. As a result, all
                    ' holidays saved under one group id show the name and remarks from the latest
                    ' save, not the ones they were first saved with.
                    SQL = "insert into holidaygroup_master (id,holiday_id,group_name,remarks) values (@id,@holiday_id,@group_name,@remarks);update holidaygroup_master  set  group_name =@group_name, remarks =@remarks where id=@id"
                    Call InitializeCommand(strDbType)
                    ' Here @id is the group id, shared by every row of the group, while holiday_id
                    ' differs per row. For example, grouping holidays 10 and 11 under group 3
                    ' takes two calls, both with id 3.
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    Call AddParameter("@holiday_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("holiday_id"))
                    ' A worked case: the first call saves group 3 with the name "North", and the
                    ' second saves group 3 with "North Region". After the second call's update,
                    ' both rows of group 3 read "North Region".
                    Call AddParameter("@group_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("group_name"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                ElseIf strMasterTag.ToUpper = "COMPMST" Then
                    ' The company row stores country, state and city as names, while branch_master
                    ' and Bank_Master store numeric ids for them.
                    SQL = "INSERT INTO company_Detail (id,code,company_nm,addressL1,addressL2,country_nm,state_nm,city_nm,pin_code,phone_no,email_id,website,tin_no,pan_no,comp_tag,user_id,pf_alwd,pf_no,pf_startfrom,pf_office,esic_alwd,esic_no,esic_startfrom,esic_office,emplr_name,emplr_desig,emplr_addrs) values (@id,@code,@company_nm,@addressL1,@addressL2,@country_nm,@state_nm,@city_nm,@pin_code,@phone_no,@email_id,@website,@tin_no,@pan_no,@comp_tag,@user_id,@pf_alwd,@pf_no,@pf_startfrom,@pf_office,@esic_alwd,@esic_no,@esic_startfrom,@esic_office,@emplr_name,@emplr_desig,@emplr_addrs)"
                    Call InitializeCommand(strDbType)
                    ' The company id is supplied by the row, and no existing-id check is made.
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    ' code is the shortest text in this branch at 15 characters.
                    Call AddParameter("@code", SqlDbType.NVarChar, 15, Master.Tables("Master_info").Rows(0)("code"))
                    Call AddParameter("@company_nm", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("company_nm"))
                    Call AddParameter("@addressL1", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("addressL1"))
                    Call AddParameter("@addressL2", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("addressL2"))
                    ' country_nm allows 100 characters, while state_nm and city_nm allow 50 each.
                    ' A state or city name over 50 characters does not fit the declared size.
                    Call AddParameter("@country_nm", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("country_nm"))
                    Call AddParameter("@state_nm", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("state_nm"))
                    Call AddParameter("@city_nm", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("city_nm"))
                    Call AddParameter("@pin_code", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("pin_code"))
                    Call AddParameter("@phone_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("phone_no"))
                    Call AddParameter("@email_id", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("email_id"))
                    Call AddParameter("@website", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("website"))
                    ' tin_no and pan_no are 50-character text values, stored as given.
                    Call AddParameter("@tin_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("tin_no"))
                    Call AddParameter("@pan_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("pan_no"))
                    ' comp_tag is a three-character value and user_id an Int, both read from the
                    ' row like the rest.
                    Call AddParameter("@comp_tag", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("comp_tag"))
                    Call AddParameter("@user_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("user_id"))
                    Call AddParameter("@pf_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("pf_alwd"))
                    Call AddParameter("@pf_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("pf_no"))
                    ' pf_startfrom and esic_startfrom go as DateTime, as in the branch row.
                    Call AddParameter("@pf_startfrom", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("pf_startfrom"))
                    Call AddParameter("@pf_office", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("pf_office"))
                    Call AddParameter("@esic_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("esic_alwd"))
                    Call AddParameter("@esic_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("esic_no"))
                    Call AddParameter("@esic_startfrom", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("esic_startfrom"))
                    Call AddParameter("@esic_office", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("esic_office"))
                    ' emplr_name, emplr_desig and emplr_addrs are plain text. The address allows
                    ' 200 characters, the other two 50.
                    Call AddParameter("@emplr_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("emplr_name"))
                    Call AddParameter("@emplr_desig", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("emplr_desig"))
                    Call AddParameter("@emplr_addrs", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("emplr_addrs"))

                ElseIf strMasterTag.ToUpper = "WO_II" Then
                    ' Each call saves one row for a date_apply and category_id pair, with the
                    ' weekday as a number in weekday_no.
                    SQL = "insert into secondweeklyoff_tra (date_apply,category_id,weeklyoff_status,day_status,weekday_no) values (@date_apply,@category_id,@weeklyoff_status,@day_status,@weekday_no)"
                    Call InitializeCommand(strDbType)
                    ' Each row ties one date_apply to one category_id. Nothing here prevents a
                    ' second row for the same pair.
                    Call AddParameter("@date_apply", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("date_apply"))
                    Call AddParameter("@category_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("category_id"))
                    ' weeklyoff_status and day_status are text, while weekday_no below is Int.
                    Call AddParameter("@weeklyoff_status", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("weeklyoff_status"))
                    Call AddParameter("@day_status", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("day_status"))
                    Call AddParameter("@weekday_no", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("weekday_no"))
                ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                    ' The insert and the balance update are one command text, separated only by a
                    ' space, which T-SQL accepts. The update takes the days just recorded off the
                    ' employee's balance for the same employee_id, leave_id and leave_group. For
                    ' example, a balance of 10 with taken 1.5 leaves 8.5. If no emp_leave row
                    ' matches, because EMP_LEAVE was never saved for that combination, the entry
                    ' is still inserted and no balance changes. Nothing here checks that the
                    ' balance covers taken, so a balance of 1 with taken 2 leaves -1. If taken
                    ' reaches the server as NULL, balance minus NULL makes the balance NULL.
                    SQL = "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved, approval_id,reason,remarks,start_time,end_time,Tran_id,backup_emp) values (@id,@employee_id,@leave_group,@leave_id,@leave_from,@leave_till,@leave_status,@taken,@is_approved, @approval_id,@reason,@remarks,@start_time,@end_time,@Tran_id,@backupemp_Id) update emp_leave set balance=(balance-@taken) where employee_id=@employee_id and leave_id=@leave_id and leave_group=@leave_group"
                    Call InitializeCommand(strDbType)
                    ' id is the entry's own id from the row. Tran_id below is a separate Int sent
                    ' alongside it.
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    Call AddParameter("@employee_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                    ' leave_group and leave_id are each used twice: once as inserted values and
                    ' once in the update's WHERE clause. The pair that is recorded is therefore
                    ' always the pair whose balance drops.
                    Call AddParameter("@leave_group", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("leave_group"))
                    Call AddParameter("@leave_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("leave_id"))
                    Call AddParameter("@leave_from", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("leave_from"))
                    Call AddParameter("@leave_till", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("leave_till"))
                    Call AddParameter("@leave_status", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("leave_status"))
                    ' taken is Decimal, so half days fit: 0.5 on a balance of 3 leaves 2.5. The
                    ' same @taken feeds both the insert and the update, so the recorded days and
                    ' the deducted days always agree.
                    Call AddParameter("@taken", SqlDbType.Decimal, 10, Master.Tables("Master_info").Rows(0)("taken"))
                    ' The update has no condition on is_approved. An entry saved with is_approved
                    ' "No" still reduces the balance at once.
                    Call AddParameter("@is_approved", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("is_approved"))
                    Call AddParameter("@approval_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("approval_id"))
                    Call AddParameter("@reason", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("reason"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("remarks"))
                    ' start_time and end_time are full DateTime values, like leave_from and
                    ' leave_till, so each of the four can carry a time of day.
                    Call AddParameter("@start_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("start_time"))
                    Call AddParameter("@end_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("end_time"))
                    Call AddParameter("@Tran_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("Tran_id"))
                    ' The parameter and the row column are named backupemp_Id, while the table
                    ' column they fill is backup_emp. The names do not need to match because the
                    ' values list links them.
                    Call AddParameter("@backupemp_Id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("backupemp_Id"))


                ElseIf strMasterTag.ToUpper = "COMP_RULES" Then
                    ' Each call saves one rule setting for a company. value is text up to 30
                    ' characters whatever the rule's kind.
                    SQL = "insert into company_rules_tra (comp_id,rule_id,disp_pos,applied,value) values (@comp_id,@rule_id,@disp_pos,@applied,@value)"
                    Call InitializeCommand(strDbType)
                    ' comp_id and rule_id identify the setting. Nothing here prevents saving the
                    ' same rule twice for one company.
                    Call AddParameter("@comp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("comp_id"))
                    Call AddParameter("@rule_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("rule_id"))
                    Call AddParameter("@disp_pos", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("disp_pos"))
                    ' applied goes as Int, not Bit, so the row can hold 0, 1 or any other whole
                    ' number.
                    Call AddParameter("@applied", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("applied"))
                    Call AddParameter("@value", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("value"))
                ElseIf strMasterTag.ToUpper = "SHIFT_SCHEDULE" Then
                    ' This copies every day of the roster from roster_tra into the employee's
                    ' schedule in one statement, so the ROSTERDETAILS rows for that roster must
                    ' already exist. A roster with no day rows inserts nothing and raises no
                    ' error. curr_shift_id and pre_shift_id both start as the roster's own
                    ' shift_id. Style 101 turns month_date into mm/dd/yyyy text, and the cast
                    ' reads it back, dropping the time of day: a roster time of 14:30 becomes
                    ' midnight of the same day when the session reads dates month first. Nothing
                    ' here looks for schedule rows already present, so running this twice for the
                    ' same employee and roster inserts every day twice.
                    SQL = "insert into emp_shift_schedule (month_date,employee_id,roster_id,shift_id,curr_shift_id,pre_shift_id) select cast(convert(varchar(10),month_date,101) as datetime) as month_date,@employee_id, roster_id,shift_id, shift_id as curr_shift_id,shift_id from roster_tra where roster_id=@roster_id"
                    Call InitializeCommand(strDbType)
                    ' employee_id is the only value from the row that ends up in the new rows;
                    ' every other column comes from roster_tra. A roster with 30 day rows gives
                    ' this employee 30 schedule rows in one call.
                    Call AddParameter("@employee_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                    ' roster_id selects which roster_tra rows are copied. The roster_id stored in
                    ' each new row is read from roster_tra itself, which holds the same number.
                    Call AddParameter("@roster_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("roster_id"))

                ElseIf strMasterTag.ToUpper = "EMP_LEAVE" Then
                    ' This creates the balance row that LEAVE_ENTRY, COMPOFF_ENTRY,
                    ' LEAVE_ENCASHMENT and COMPOFF_ENCASH later reduce. Those updates find it by
                    ' employee_id, leave_id and leave_group, so all three must match what the
                    ' later entries send. opening, balance and carry_forward are stored as given;
                    ' balance is not worked out from the other two here.
                    SQL = "insert into emp_leave (employee_id,leave_group,leave_id,opening,balance,carry_forward,for_year) values (@employee_id,@leave_group,@leave_id,@opening,@balance,@carry_forward,@for_year)"
                    Call InitializeCommand(strDbType)
                    ' One call creates one balance row for one employee, leave group and leave
                    ' type.
                    Call AddParameter("@employee_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                    Call AddParameter("@leave_group", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("leave_group"))
                    Call AddParameter("@leave_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("leave_id"))
                    ' opening, balance and carry_forward go as Decimal, so half days fit. A row
                    ' might carry opening 12 and carry_forward 3 with a balance of 15, but this
                    ' method stores whatever balance the row holds.
                    Call AddParameter("@opening", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("opening"))
                    Call AddParameter("@balance", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("balance"))
                    Call AddParameter("@carry_forward", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("carry_forward"))
                    ' for_year goes as DateTime but is not part of the WHERE clauses of the later
                    ' balance updates. If rows for two years share employee_id, leave_id and
                    ' leave_group, each later entry reduces both rows.
                    Call AddParameter("@for_year", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("for_year"))

                ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                    ' The two parts join as "...[remarks])VALUES" with no space between them.
                    ' T-SQL accepts this after a closing parenthesis, but if the first part ever
                    ' ends in a word, a space must be added.
                    SQL = "INSERT INTO template_master ([id],[name],[from_date],[to_date],[template_details],[remarks])" & _
                    "VALUES (@id,@name,@from_date,@to_date,@template_details,@remarks)"
                    Call InitializeCommand(strDbType)
                    ' This branch sends name, template_details and remarks as VarChar rather than
                    ' NVarChar, so they travel as non-Unicode text.
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    Call AddParameter("@name", SqlDbType.VarChar, 50, Master.Tables("Master_info").Rows(0)("name"))
                    ' from_date and to_date go as DateTime. Nothing here checks that from_date
                    ' comes first.
                    Call AddParameter("@from_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("from_date"))
                    Call AddParameter("@to_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("to_date"))
                    Call AddParameter("@template_details", SqlDbType.VarChar, 1000, Master.Tables("Master_info").Rows(0)("template_details"))
                    Call AddParameter("@remarks", SqlDbType.VarChar, 200, Master.Tables("Master_info").Rows(0)("remarks"))

                ElseIf strMasterTag.ToUpper = "ADVANCESCHEDULE" Then
                    ' Each call adds one deduction month against a loan or advance transaction.
                    ' receivable_amt and received_amt go as Int, not Decimal.
                    SQL = "insert into loan_advance_schedule(emp_id,ded_month,against_tran,receivable_amt,received_amt,cdate,mdate,cuser,muser,remarks)values(@emp_id,@ded_month,@against_tran,@receivable_amt,@received_amt,@cdate,@mdate,@cuser,@muser,@remarks)"
                    Call InitializeCommand(strDbType)
                    ' Each call is one month's line for one employee. A six-month recovery needs
                    ' six calls, each with its own ded_month.
                    Call AddParameter("@emp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("emp_id"))
                    Call AddParameter("@ded_month", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("ded_month"))
                    ' against_tran holds the Int id of the transaction this line belongs to.
                    ' Nothing here checks that the transaction exists.
                    Call AddParameter("@against_tran", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("against_tran"))
                    ' receivable_amt and received_amt go as Int. A line with receivable 1000 and
                    ' received 0 is stored as such, and this SQL touches no other table, so
                    ' pending_amt in loan_advance_payment is not changed.
                    Call AddParameter("@receivable_amt", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("receivable_amt"))
                    Call AddParameter("@received_amt", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("received_amt"))
                    ' Creation and change dates and users come from the row. Nothing in this
                    ' method stamps the server time or the current user, here or in the other
                    ' branches that send cdate, mdate, cuser and muser.
                    Call AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("mdate"))
                    Call AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    Call AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("muser"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("remarks"))

                ElseIf strMasterTag.ToUpper = "EMAILCONFIQ" Then
                    ' Unlike the exec statements in EMPMST and VDA, SQL holds only the procedure's
                    ' name here, with no argument list in the text. The AddParameter calls below
                    ' are the only list of what the call sends.
                    SQL = "sp_insert_emailsetup"
                    Call InitializeCommand(strDbType)
                    ' Inside the With block, each .Item reads the same first row of "Master_info",
                    ' with the same errors for a missing table, row or column as elsewhere.
                    With Master.Tables("Master_info").Rows(0)
                        Call AddParameter("@id", SqlDbType.Int, 32, .Item("id"))
                        Call AddParameter("@sender", SqlDbType.VarChar, 40, .Item("sender"))
                        ' mformat is two characters of non-Unicode text.
                        Call AddParameter("@mformat", SqlDbType.VarChar, 2, .Item("mformat"))
                        Call AddParameter("@host", SqlDbType.VarChar, 100, .Item("host"))
                        Call AddParameter("@username", SqlDbType.VarChar, 100, .Item("username"))
                        ' username and password are read from the row and sent unchanged by this
                        ' method, each up to 100 characters.
                        Call AddParameter("@password", SqlDbType.VarChar, 100, .Item("password"))
                        ' The row column must be spelled fromAdress, as written, for this read to
                        ' find it.
                        Call AddParameter("@fromAdress", SqlDbType.VarChar, 125, .Item("fromAdress"))
                        ' host and smtp_server are separate text values, allowing 100 and 200
                        ' characters.
                        Call AddParameter("@smtp_server", SqlDbType.VarChar, 200, .Item("smtp_server"))
                        ' smtp_port goes as Int, so the row must hold a port number rather than
                        ' text.
                        Call AddParameter("@smtp_port", SqlDbType.Int, 32, .Item("smtp_port"))
                        ' is_default is a three-character flag.
                        Call AddParameter("@is_default", SqlDbType.VarChar, 3, .Item("is_default"))
                    End With
                ElseIf strMasterTag.ToUpper = "TEMPLATE" Then
                    ' The two parts join as ")VALUES" with no space, which T-SQL accepts after a
                    ' parenthesis. The text uses @Process_name, and the parameter added is
                    ' @Process_name too.
                    SQL = "INSERT INTO tbl_TemplateConfig (id,name,short_name,process_name,Template_tag,Process_Tag,mailheader,remarks)" & _
                     "VALUES (@id,@name,@short_name,@Process_name,@Template_tag,@Process_Tag,@mailheader,@remarks)"
                    Call InitializeCommand(strDbType)
                    With Master.Tables("Master_info").Rows(0)
                        Call AddParameter("@id", SqlDbType.Int, 32, .Item("id"))
                        ' name, short_name, Process_name and both tags are 40-character VarChar
                        ' values each.
                        Call AddParameter("@name", SqlDbType.VarChar, 40, .Item("name"))
                        Call AddParameter("@short_name", SqlDbType.VarChar, 40, .Item("short_name"))
                        Call AddParameter("@Process_name", SqlDbType.VarChar, 40, .Item("Process_name"))
                        Call AddParameter("@Template_tag", SqlDbType.VarChar, 40, .Item("Template_tag"))
                        Call AddParameter("@Process_tag", SqlDbType.VarChar, 40, .Item("Process_tag"))
                        ' The mail header is declared up to 1000 characters.
                        Call AddParameter("@mailheader", SqlDbType.VarChar, 1000, .Item("mailheader"))
                        ' remarks allows 200 characters, the same as in the neighbouring SMS
                        ' branches.
                        Call AddParameter("@remarks", SqlDbType.VarChar, 200, .Item("remarks"))
                    End With
                ElseIf strMasterTag.ToUpper = "SMSCONFIQ" Then
                    ' 160 characters is the length of one standard SMS in the GSM 7-bit alphabet.
                    SQL = "insert into tbl_SmsSetup (id,name,short_name,process_name,Template_tag,Process_Tag,Authentication_tag,sms_body,remarks) values(@id,@name,@short_name,@process_name,@Template_tag,@Process_Tag,@Authentication_tag,@sms_body,@remarks)"
                    Call InitializeCommand(strDbType)
                    With Master.Tables("Master_info").Rows(0)
                        ' The values here are those of the TEMPLATE branch plus Authentication_tag
                        ' and sms_body, but they are written to tbl_SmsSetup.
                        Call AddParameter("@id", SqlDbType.Int, 32, .Item("id"))
                        Call AddParameter("@name", SqlDbType.VarChar, 50, .Item("name"))
                        Call AddParameter("@short_name", SqlDbType.VarChar, 30, .Item("short_name"))
                        Call AddParameter("@Process_name", SqlDbType.VarChar, 40, .Item("Process_name"))
                        Call AddParameter("@Template_tag", SqlDbType.VarChar, 40, .Item("Template_tag"))
                        Call AddParameter("@Process_tag", SqlDbType.VarChar, 40, .Item("Process_tag"))
                        ' Authentication_tag is a 40-character text value, like the other tags in
                        ' this branch.
                        Call AddParameter("@Authentication_tag", SqlDbType.VarChar, 40, .Item("Authentication_tag"))
                        Call AddParameter("@sms_body", SqlDbType.VarChar, 160, .Item("sms_body"))
                        Call AddParameter("@remarks", SqlDbType.VarChar, 200, .Item("remarks"))
                    End With
                ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                    ' api and message are each declared up to 500 characters and stored as given;
                    ' nothing here sends or checks them.
                    SQL = "insert into tbl_sms_api (id,name,short_name,api,message,remarks) values(@id,@name,@short_name,@api,@message,@remarks)"
                    Call InitializeCommand(strDbType)
                    With Master.Tables("Master_info").Rows(0)
                        ' name and short_name are 50 and 30 characters here, as in SMSCONFIQ.
                        Call AddParameter("@id", SqlDbType.Int, 32, .Item("id"))
                        Call AddParameter("@name", SqlDbType.VarChar, 50, .Item("name"))
                        Call AddParameter("@short_name", SqlDbType.VarChar, 30, .Item("short_name"))
                        Call AddParameter("@api", SqlDbType.VarChar, 500, .Item("api"))
                        Call AddParameter("@message", SqlDbType.VarChar, 500, .Item("message"))
                        Call AddParameter("@remarks", SqlDbType.VarChar, 200, .Item("remarks"))
                    End With

                ElseIf strMasterTag.ToUpper = "REPORTTEMPLATE" Then
                    ' This table is keyed by template_id rather than id, so the row must carry a
                    ' template_id column.
                    SQL = "insert into tbl_ReportTemplate (template_id,Name,SortName,Report_type,Remarks,Header,Subheader) values(@template_id,@Name,@SortName,@Report_type,@Remarks,@Header,@Subheader)"
                    Call InitializeCommand(strDbType)
                    With Master.Tables("Master_info").Rows(0)
                        ' template_id comes from the row and is not generated here.
                        Call AddParameter("@template_id", SqlDbType.Int, 32, .Item("template_id"))
                        Call AddParameter("@Name", SqlDbType.VarChar, 100, .Item("Name"))
                        ' SortName is a 50-character value separate from Name, and Report_type is
                        ' also 50.
                        Call AddParameter("@SortName", SqlDbType.VarChar, 50, .Item("SortName"))
                        Call AddParameter("@Report_type", SqlDbType.VarChar, 50, .Item("Report_type"))
                        Call AddParameter("@Remarks", SqlDbType.VarChar, 200, .Item("Remarks"))
                        ' Header allows 100 characters and Subheader 200.
                        Call AddParameter("@Header", SqlDbType.VarChar, 100, .Item("Header"))
                        Call AddParameter("@Subheader", SqlDbType.VarChar, 200, .Item("Subheader"))
                    End With
                ElseIf strMasterTag.ToUpper = "BANKMST" Then
                    ' Unlike company_Detail, the bank row stores country, state and city as
                    ' numeric ids.
                    SQL = "insert into Bank_Master(id,bank_name,disp_name,ifsc_code,account_no,bank_add,country_id,state_id,city_id,pin_code,bank_phone_no,bank_email,bank_website,contact_name,contact_add,contact_mobile_no,contact_email,remarks,is_active,cdate,mdate,cuser,muser) values (@id,@bank_name,@disp_name,@ifsc_code,@account_no,@bank_add,@country_id,@state_id,@city_id,@pin_code,@bank_phone_no,@bank_email,@bank_website,@contact_name,@contact_add,@contact_mobile_no,@contact_email,@remarks,@is_active,@cdate,@mdate,@cuser,@muser)"
                    Call InitializeCommand(strDbType)
                    ' The bank id comes from the row, and no existing-id check is made.
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    Call AddParameter("@bank_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("bank_name"))
                    Call AddParameter("@disp_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("disp_name"))
                    ' ifsc_code is 20-character text.
                    Call AddParameter("@ifsc_code", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("ifsc_code"))
                    ' account_no is text of up to 100 characters, so leading zeros and long
                    ' numbers are kept exactly.
                    Call AddParameter("@account_no", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("account_no"))
                    ' bank_add and contact_add below allow 200 characters each.
                    Call AddParameter("@bank_add", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("bank_add"))
                    Call AddParameter("@country_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("country_id"))
                    Call AddParameter("@state_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("state_id"))
                    Call AddParameter("@city_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("city_id"))
                    Call AddParameter("@pin_code", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("pin_code"))
                    Call AddParameter("@bank_phone_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("bank_phone_no"))
                    Call AddParameter("@bank_email", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("bank_email"))
                    Call AddParameter("@bank_website", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("bank_website"))
                    ' The four contact_ values are stored separately from the bank's own phone,
                    ' e-mail and website above.
                    Call AddParameter("@contact_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("contact_name"))
                    Call AddParameter("@contact_add", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("contact_add"))
                    Call AddParameter("@contact_mobile_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("contact_mobile_no"))
                    Call AddParameter("@contact_email", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("contact_email"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                    ' is_active goes as Int for this table, so 0 or 1 is stored as a number,
                    ' unlike the Bit used for allowance_master.
                    Call AddParameter("@is_active", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("is_active"))
                    Call AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("mdate"))
                    Call AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    Call AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("muser"))

                ElseIf strMasterTag.ToUpper = "SLABMST" Then
                    ' formula_txt and formula_id are stored as text; no formula is evaluated in
                    ' this method.
                    SQL = "insert into slab_master(id,name,max_amt,calc_mode,calc_type,ded_type,formula_txt,formula_id,remarks,is_active,cdate,mdate,cuser,muser) values (@id,@name,@max_amt,@calc_mode,@calc_type,@ded_type,@formula_txt,@formula_id,@remarks,@is_active,@cdate,@mdate,@cuser,@muser) "
                    Call InitializeCommand(strDbType)
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    Call AddParameter("@name", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("name"))
                    ' max_amt goes as Int, so the cap is a whole amount.
                    Call AddParameter("@max_amt", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("max_amt"))
                    ' calc_mode, calc_type and ded_type are 30-character text values, stored as
                    ' given.
                    Call AddParameter("@calc_mode", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("calc_mode"))
                    Call AddParameter("@calc_type", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("calc_type"))
                    Call AddParameter("@ded_type", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("ded_type"))
                    Call AddParameter("@formula_txt", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("formula_txt"))
                    Call AddParameter("@formula_id", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("formula_id"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("remarks"))
                    ' is_active goes as Int here too, as in Bank_Master.
                    Call AddParameter("@is_active", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("is_active"))
                    Call AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("mdate"))
                    Call AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    Call AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("muser"))

                ElseIf strMasterTag.ToUpper = "E" Or strMasterTag.ToUpper = "D" Then
                    ' Both tags write to allowance_master, and the row's tag_type is what tells
                    ' the two apart. Three different names meet here: the parameter
                    ' @encashable_applicable fills the column Encash_applicable and reads the row
                    ' column "encashable_applicable". All three must keep these spellings.
                    SQL = "insert into allowance_master (id,disp_pos,name,tag_type,calculation_base,calculation_style,on_heads,percentage_value,every_month,mode_of_payment,show_in_ctc,round_off,tds_applicable,pf_applicable,esic_applicable,taxable_applicable,bonus_applicable,gratuity_applicable,formula_id,disp_name,is_active,cdate,mdate,cuser,muser,remarks,Encash_applicable,show_in_payscale) values (@id,@disp_pos,@name,@tag_type,@calculation_base,@calculation_style,@on_heads,@percentage_value,@every_month,@mode_of_payment,@show_in_ctc,@round_off,@tds_applicable,@pf_applicable,@esic_applicable,@taxable_applicable,@bonus_applicable,@gratuity_applicable,@formula_id,@disp_name,@is_active,@cdate,@mdate,@cuser,@muser,@remarks,@encashable_applicable,@show_in_payscale)"
                    Call InitializeCommand(strDbType)
                    ' id and disp_pos are two separate Int values, both taken from the row.
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    Call AddParameter("@disp_pos", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("disp_pos"))
                    Call AddParameter("@name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("name"))
                    ' tag_type is read from the row. The "E" or "D" in strMasterTag only chooses
                    ' this branch and is not itself stored, so a row saved under "E" with tag_type
                    ' "D" is stored as "D".
                    Call AddParameter("@tag_type", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("tag_type"))
                    Call AddParameter("@calculation_base", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("calculation_base"))
                    Call AddParameter("@calculation_style", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("calculation_style"))
                    Call AddParameter("@on_heads", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("on_heads"))
                    ' percentage_value is Decimal, so a value such as 12.5 is not forced to a
                    ' whole number by the parameter type.
                    Call AddParameter("@percentage_value", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("percentage_value"))
                    ' every_month, mode_of_payment and the *_applicable values all go as text of
                    ' up to 100 characters, not as Bit.
                    Call AddParameter("@every_month", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("every_month"))
                    Call AddParameter("@mode_of_payment", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("mode_of_payment"))
                    Call AddParameter("@show_in_ctc", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("show_in_ctc"))
                    Call AddParameter("@round_off", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("round_off"))
                    Call AddParameter("@tds_applicable", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("tds_applicable"))
                    Call AddParameter("@pf_applicable", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("pf_applicable"))
                    Call AddParameter("@esic_applicable", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("esic_applicable"))
                    Call AddParameter("@taxable_applicable", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("taxable_applicable"))
                    Call AddParameter("@bonus_applicable", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("bonus_applicable"))
                    Call AddParameter("@gratuity_applicable", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("gratuity_applicable"))
                    ' formula_id is text here, as in slab_master and Ot_Config.
                    Call AddParameter("@formula_id", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("formula_id"))
                    Call AddParameter("@disp_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("disp_name"))
                    ' is_active goes as Bit for this table, so the row needs a value that converts
                    ' to a Boolean.
                    Call AddParameter("@is_active", SqlDbType.Bit, 100, Master.Tables("Master_info").Rows(0)("is_active"))
                    Call AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("mdate"))
                    Call AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    Call AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("muser"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                    Call AddParameter("@encashable_applicable", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("encashable_applicable"))
                    Call AddParameter("@show_in_payscale", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("show_in_payscale"))
                ElseIf strMasterTag.ToUpper = "PF" Then
                    ' Every rate, base and minimum here is stored exactly as the row holds it;
                    ' none is calculated in this method. pf_appldate goes as DateTime.
                    SQL = "insert into pf_setting (pf_id,pf_name,pf_appldate,pf_office,pension_wages,pension_amount,ac01,ac10,ac2,emplr_contr,ac21,ac22,pf_roundoff,wages_ac21,ac2_amt_base,ac22_amt_base,pf_emp_wages,pf_employer_wages,PF_Form12A_Data,MIN_AMT_AC2,MIN_AMT_AC22,epf_calc,is_active,cdate,mdate,cuser,muser,remarks) values (@pf_id,@pf_name,@pf_appldate,@pf_office,@pension_wages,@pension_amount,@ac01,@ac10,@ac2,@emplr_contr,@ac21,@ac22,@pf_roundoff,@wages_ac21,@ac2_amt_base,@ac22_amt_base,@pf_emp_wages,@pf_employer_wages,@PF_Form12A_Data,@MIN_AMT_AC2,@MIN_AMT_AC22,@epf_calc,@is_active,@cdate,@mdate,@cuser,@muser,@remarks)"
                    Call InitializeCommand(strDbType)

                    ' pf_id comes from the row. The EMP_PF branch also sends a pf_id under the
                    ' same name.
                    Call AddParameter("@pf_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("pf_id"))
                    Call AddParameter("@pf_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("pf_name"))
                    ' pf_appldate goes as DateTime.
                    Call AddParameter("@pf_appldate", SqlDbType.DateTime, 12, Master.Tables("Master_info").Rows(0)("pf_appldate"))
                    Call AddParameter("@pf_office", SqlDbType.NVarChar, 32, Master.Tables("Master_info").Rows(0)("pf_office"))
                    ' pension_wages and pension_amount go as Int, so they hold whole amounts.
                    Call AddParameter("@pension_wages", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("pension_wages"))
                    Call AddParameter("@pension_amount", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("pension_amount"))
                    ' The account values ac01 through ac22 and emplr_contr go as Decimal, so a
                    ' fractional rate keeps its decimals.
                    Call AddParameter("@ac01", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("ac01"))
                    Call AddParameter("@ac10", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("ac10"))
                    Call AddParameter("@ac2", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("ac2"))
                    Call AddParameter("@emplr_contr", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("emplr_contr"))
                    Call AddParameter("@ac21", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("ac21"))
                    Call AddParameter("@ac22", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("ac22"))
                    ' pf_roundoff and the three base values are text. Which of them applies is not
                    ' decided in this method.
                    Call AddParameter("@pf_roundoff", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("pf_roundoff"))
                    Call AddParameter("@wages_ac21", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("wages_ac21"))
                    Call AddParameter("@ac2_amt_base", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("ac2_amt_base"))
                    Call AddParameter("@ac22_amt_base", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("ac22_amt_base"))
                    Call AddParameter("@pf_emp_wages", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("pf_emp_wages"))
                    Call AddParameter("@pf_employer_wages", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("pf_employer_wages"))
                    Call AddParameter("@PF_Form12A_Data", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("PF_Form12A_Data"))
                    ' MIN_AMT_AC2 and MIN_AMT_AC22 go as Int.
                    Call AddParameter("@MIN_AMT_AC2", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("MIN_AMT_AC2"))
                    Call AddParameter("@MIN_AMT_AC22", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("MIN_AMT_AC22"))
                    ' epf_calc goes as Bit, so the row value must convert to True or False.
                    Call AddParameter("@epf_calc", SqlDbType.Bit, 10, Master.Tables("Master_info").Rows(0)("epf_calc"))
                    Call AddParameter("@is_active", SqlDbType.Bit, 100, Master.Tables("Master_info").Rows(0)("is_active"))
                    Call AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("mdate"))
                    Call AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    Call AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("muser"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                ElseIf strMasterTag.ToUpper = "EMP_PF" Then
                    ' As with EMAILCONFIQ, SQL holds only the procedure's name. Most parameter
                    ' names below repeat those of the PF branch, and the row must carry every one
                    ' of them.
                    SQL = "sp_Add_employeesPf"
                    Call InitializeCommand(strDbType)
                    ' emp_id and pf_id together say which employee and which PF setting this row
                    ' concerns.
                    Call AddParameter("@emp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("emp_id"))
                    Call AddParameter("@pf_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("pf_id"))
                    Call AddParameter("@pension_status", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("pension_status"))
                    Call AddParameter("@app_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("app_date"))
                    Call AddParameter("@pf_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("pf_name"))
                    ' vpf goes as Int.
                    Call AddParameter("@vpf", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("vpf"))
                    Call AddParameter("@pension_wages", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("pension_wages"))
                    Call AddParameter("@pf_emp_wages", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("pf_emp_wages"))
                    Call AddParameter("@pf_employer_wages", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("pf_employer_wages"))
                    Call AddParameter("@pension_amount", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("pension_amount"))
                    Call AddParameter("@ac01", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("ac01"))
                    Call AddParameter("@ac10", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("ac10"))
                    Call AddParameter("@ac2", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("ac2"))
                    ' This branch reads emplr_contr_ac01 where the PF branch reads emplr_contr, so
                    ' a row built for one does not fit the other.
                    Call AddParameter("@emplr_contr_ac01", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("emplr_contr_ac01"))
                    Call AddParameter("@ac21", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("ac21"))
                    Call AddParameter("@ac22", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("ac22"))
                    ' The round-off and base values here are declared at 50 characters, half the
                    ' 100 declared in the PF branch.
                    Call AddParameter("@pf_roundoff", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("pf_roundoff"))
                    Call AddParameter("@wages_ac21", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("wages_ac21"))
                    Call AddParameter("@ac2_amt_base", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("ac2_amt_base"))
                    Call AddParameter("@ac22_amt_base", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("ac22_amt_base"))
                    Call AddParameter("@PF_Form12A_Data", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("PF_Form12A_Data"))
                    Call AddParameter("@MIN_AMT_AC2", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("MIN_AMT_AC2"))
                    Call AddParameter("@MIN_AMT_AC22", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("MIN_AMT_AC22"))
                    Call AddParameter("@epf_calc", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0)("epf_calc"))
                    Call AddParameter("@is_active", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0)("is_active"))
                    Call AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("mdate"))
                    Call AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    Call AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("muser"))
                    ' pf_alwd and pf_no are also sent by EMPMST for the employee. This branch
                    ' sends them again, with 100 characters declared.
                    Call AddParameter("@pf_alwd", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("pf_alwd"))
                    Call AddParameter("@pf_no", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("pf_no"))
                    ' app_date_pension is a second date, separate from app_date above.
                    Call AddParameter("@app_date_pension", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("app_date_pension"))
                    ' A UAN is a 12-digit number, which fits the declared size of 12.
                    Call AddParameter("@uan_no", SqlDbType.NVarChar, 12, Master.Tables("Master_info").Rows(0)("uan_no"))
                ElseIf strMasterTag.ToUpper = "ESIC" Then
                    ' The contribution rates go as Decimal and the wage limit as Int. The
                    ' round-off choices are stored as text.
                    SQL = "insert into esic_config (esic_id,esic_name,app_date,esic_wageslimit,employee_contr,roundoff_ee,employer_contr,roundoff_er,is_active,cdate,mdate,cuser,muser,remarks) values (@esic_id,@esic_name,@app_date,@esic_wageslimit,@employee_contr,@roundoff_ee,@employer_contr,@roundoff_er,@is_active,@cdate,@mdate,@cuser,@muser,@remarks)"
                    Call InitializeCommand(strDbType)
                    ' esic_id comes from the row, and no existing-id check is made.
                    Call AddParameter("@esic_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("esic_id"))
                    Call AddParameter("@esic_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("esic_name"))
                    Call AddParameter("@app_date", SqlDbType.DateTime, 100, Master.Tables("Master_info").Rows(0)("app_date"))
                    ' esic_wageslimit goes as Int, while the two contribution rates go as Decimal.
                    Call AddParameter("@esic_wageslimit", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("esic_wageslimit"))
                    Call AddParameter("@employee_contr", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("employee_contr"))
                    ' roundoff_ee and roundoff_er are text, one for each side.
                    Call AddParameter("@roundoff_ee", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("roundoff_ee"))
                    Call AddParameter("@employer_contr", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("employer_contr"))
                    Call AddParameter("@roundoff_er", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("roundoff_er"))
                    Call AddParameter("@is_active", SqlDbType.Bit, 100, Master.Tables("Master_info").Rows(0)("is_active"))
                    Call AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("mdate"))
                    Call AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    Call AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("muser"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                ElseIf strMasterTag.ToUpper = "EMP_ESIC" Then
                    ' SQL holds only the procedure's name. The names below mostly repeat those of
                    ' the ESIC branch, plus the employee's own values.
                    SQL = "sp_add_employeesEsic"
                    Call InitializeCommand(strDbType)
                    ' emp_id and esic_id pair the employee with an ESIC setting.
                    Call AddParameter("@emp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("emp_id"))
                    Call AddParameter("@esic_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("esic_id"))
                    Call AddParameter("@esic_start_date", SqlDbType.DateTime, 100, Master.Tables("Master_info").Rows(0)("esic_start_date"))
                    Call AddParameter("@esic_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("esic_name"))
                    ' ee_wages and er_wages go as Int, while ee_contr and er_contr go as Decimal.
                    Call AddParameter("@ee_wages", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("ee_wages"))
                    Call AddParameter("@er_wages", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("er_wages"))
                    Call AddParameter("@ee_contr", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("ee_contr"))
                    Call AddParameter("@er_contr", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("er_contr"))
                    ' esic_dispensary is text of up to 100 characters.
                    Call AddParameter("@esic_dispensary", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("esic_dispensary"))
                    Call AddParameter("@esic_wageslimit", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("esic_wageslimit"))
                    Call AddParameter("@roundoff_ee", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("roundoff_ee"))
                    Call AddParameter("@roundoff_er", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("roundoff_er"))
                    Call AddParameter("@is_active", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0)("is_active"))
                    Call AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("mdate"))
                    Call AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    Call AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("muser"))
                    ' esi_alwd and esi_no use the same names that EMPMST sends.
                    Call AddParameter("@esi_alwd", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("esi_alwd"))
                    Call AddParameter("@esi_no", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("esi_no"))
                ElseIf strMasterTag.ToUpper = "OTMST" Then
                    ' formula and formula_id are stored as text, not evaluated. is_show, is_esic
                    ' and is_active go as Bit.
                    SQL = "insert into Ot_Config (ot_id,ot_name,app_date,calc_mode,pay_rate,max_ot_alwd,round_off,round_type,is_show,is_esic,formula,formula_id,is_active,cdate,mdate,cuser,muser,remarks,ot_wages,ot_as_shift_hrs) values (@ot_id,@ot_name,@app_date,@calc_mode,@pay_rate,@max_ot_alwd,@round_off,@round_type,@is_show,@is_esic,@formula,@formula_id,@is_active,@cdate,@mdate,@cuser,@muser,@remarks,@ot_wages,@ot_as_shift_hrs)"
                    Call InitializeCommand(strDbType)
                    ' ot_id comes from the row, and no existing-id check is made.
                    Call AddParameter("@ot_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("ot_id"))
                    Call AddParameter("@ot_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("ot_name"))
                    Call AddParameter("@app_date", SqlDbType.DateTime, 100, Master.Tables("Master_info").Rows(0)("app_date"))
                    Call AddParameter("@calc_mode", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("calc_mode"))
                    ' pay_rate goes as Decimal, so a multiplier such as 1.5 is not forced to a
                    ' whole number.
                    Call AddParameter("@pay_rate", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("pay_rate"))
                    Call AddParameter("@max_ot_alwd", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("max_ot_alwd"))
                    ' round_off goes as Int here, while round_type is text. ARREARS sends its
                    ' round_off as text.
                    Call AddParameter("@round_off", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("round_off"))
                    Call AddParameter("@round_type", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("round_type"))
                    Call AddParameter("@is_show", SqlDbType.Bit, 100, Master.Tables("Master_info").Rows(0)("is_show"))
                    Call AddParameter("@is_esic", SqlDbType.Bit, 100, Master.Tables("Master_info").Rows(0)("is_esic"))
                    Call AddParameter("@formula", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("formula"))
                    Call AddParameter("@formula_id", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("formula_id"))
                    Call AddParameter("@is_active", SqlDbType.Bit, 100, Master.Tables("Master_info").Rows(0)("is_active"))
                    Call AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("mdate"))
                    Call AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    Call AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("muser"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                    ' ot_wages and ot_as_shift_hrs go as Int.
                    Call AddParameter("@ot_wages", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("ot_wages"))
                    Call AddParameter("@ot_as_shift_hrs", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("ot_as_shift_hrs"))
                ElseIf strMasterTag.ToUpper = "EMP_OT" Then
                    ' SQL holds only the procedure's name. Most parameters repeat the names used
                    ' in OTMST.
                    SQL = "sp_add_EmployeesOt"
                    Call InitializeCommand(strDbType)
                    Call AddParameter("@emp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("emp_id"))
                    Call AddParameter("@ot_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("ot_id"))
                    Call AddParameter("@ot_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("ot_name"))
                    Call AddParameter("@app_date", SqlDbType.DateTime, 100, Master.Tables("Master_info").Rows(0)("app_date"))
                    Call AddParameter("@calc_mode", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("calc_mode"))
                    Call AddParameter("@pay_rate", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("pay_rate"))
                    Call AddParameter("@max_ot_alwd", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("max_ot_alwd"))
                    Call AddParameter("@round_off", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("round_off"))
                    Call AddParameter("@round_type", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("round_type"))
                    Call AddParameter("@formula", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("formula"))
                    Call AddParameter("@formula_id", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("formula_id"))
                    Call AddParameter("@is_show", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0)("is_show"))
                    Call AddParameter("@is_esic", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0)("is_esic"))
                    ' is_calday, is_fxd and fxd_days appear only in this branch. is_fxd is a Bit,
                    ' while fxd_days is an Int count.
                    Call AddParameter("@is_calday", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0)("is_calday"))
                    Call AddParameter("@is_fxd", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0)("is_fxd"))
                    Call AddParameter("@fxd_days", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("fxd_days"))
                    Call AddParameter("@is_active", SqlDbType.Bit, 100, Master.Tables("Master_info").Rows(0)("is_active"))
                    Call AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("mdate"))
                    Call AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    Call AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("muser"))
                    ' ot_grp_id matches the name that EMPMST sends.
                    Call AddParameter("@ot_grp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("ot_grp_id"))
                    Call AddParameter("@ot_as_shift_hrs", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("ot_as_shift_hrs"))
                    Call AddParameter("@ot_wages", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("ot_wages"))
                ElseIf strMasterTag.ToUpper = "BONUS" Then
                    SQL = "insert into bonus_setting (bon_id,bon_name,min_workdays,bon_calcmode,if_perc,wages_bon,max_bon_amnt,bon_arrrear,cross_arrear,app_date,is_active,cdate,mdate,cuser,muser,remarks,pay_month,start_month) values (@bon_id,@bon_name,@min_workdays,@bon_calcmode,@if_perc,@wages_bon,@max_bon_amnt,@bon_arrrear,@cross_arrear,@app_date,@is_active,@cdate,@mdate,@cuser,@muser,@remarks,@pay_month,@start_month)"
                    Call InitializeCommand(strDbType)
                    ' bon_id comes from the row, and no existing-id check is made.
                    Call AddParameter("@bon_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("bon_id"))
                    Call AddParameter("@bon_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("bon_name"))
                    ' min_workdays goes as Int.
                    Call AddParameter("@min_workdays", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("min_workdays"))
                    Call AddParameter("@bon_calcmode", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("bon_calcmode"))
                    ' if_perc goes as Decimal, while wages_bon and max_bon_amnt go as Int.
                    Call AddParameter("@if_perc", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("if_perc"))
                    Call AddParameter("@wages_bon", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("wages_bon"))
                    Call AddParameter("@max_bon_amnt", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("max_bon_amnt"))
                    ' The parameter and the row column are spelled bon_arrrear, with three r's, to
                    ' match the SQL text. EMP_BONUS reads bon_arrear with two.
                    Call AddParameter("@bon_arrrear", SqlDbType.Bit, 10, Master.Tables("Master_info").Rows(0)("bon_arrrear"))
                    Call AddParameter("@cross_arrear", SqlDbType.Bit, 10, Master.Tables("Master_info").Rows(0)("cross_arrear"))
                    Call AddParameter("@app_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("app_date"))
                    Call AddParameter("@is_active", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0)("is_active"))
                    Call AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("mdate"))
                    Call AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    Call AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("muser"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                    ' pay_month and start_month go as DateTime.
                    Call AddParameter("@pay_month", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("pay_month"))
                    Call AddParameter("@start_month", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("start_month"))


                ElseIf strMasterTag.ToUpper = "EMP_BONUS" Then
                    ' SQL holds only the procedure's name, and most names repeat those of BONUS.
                    SQL = "sp_add_employeesBonus"
                    Call InitializeCommand(strDbType)
                    Call AddParameter("@emp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("emp_id"))
                    Call AddParameter("@bon_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("bon_id"))
                    Call AddParameter("@bon_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("bon_name"))
                    Call AddParameter("@app_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("app_date"))
                    Call AddParameter("@min_workdays", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("min_workdays"))
                    Call AddParameter("@bon_calcmode", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("bon_calcmode"))
                    Call AddParameter("@if_perc", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("if_perc"))
                    Call AddParameter("@wages_bon", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("wages_bon"))
                    Call AddParameter("@max_bon_amnt", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("max_bon_amnt"))
                    Call AddParameter("@bon_arrear", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0)("bon_arrear"))
                    Call AddParameter("@cross_arrear", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0)("cross_arrear"))
                    Call AddParameter("@is_active", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0)("is_active"))
                    Call AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("mdate"))
                    Call AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    Call AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("muser"))
                    ' bonus_alwd and bonus_grp_id use the names EMPMST sends. bonus_alwd is
                    ' declared here with 100 characters.
                    Call AddParameter("@bonus_alwd", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("bonus_alwd"))
                    Call AddParameter("@bonus_grp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("bonus_grp_id"))
                    'Nominee


                ElseIf strMasterTag.ToUpper = "NOMINEE_ADD" Then
                    ' The row carries two parallel sets of name, gender, address and contact
                    ' columns, suffixed _n and _g. Both sets are sent on every call. is_pf,
                    ' is_esic and is_pension go as Int, with their shares as Decimal. Nothing here
                    ' checks the shares against other nominee rows.
                    SQL = "insert into emp_nomination(emp_id,app_date,name_n,gender_n,dob,relationship_id,add_n,country_id_n,state_id_n,city_id_n,pin_code_n,phone_no_n,email_n,status,name_g,gender_g,add_g,country_id_g,state_id_g,city_id_g,pin_code_g,phone_no_g,email_g,is_pf,pf_per,is_esic,esic_per,is_pension,pension_per,is_active,cdate,mdate,cuser,muser,remarks,is_nominee) values (@emp_id,@app_date,@name_n,@gender_n,@dob,@relationship_id,@add_n,@country_id_n,@state_id_n,@city_id_n,@pin_code_n,@phone_no_n,@email_n,@status,@name_g,@gender_g,@add_g,@country_id_g,@state_id_g,@city_id_g,@pin_code_g,@phone_no_g,@email_g,@is_pf,@pf_per,@is_esic,@esic_per,@is_pension,@pension_per,@is_active,@cdate,@mdate,@cuser,@muser,@remarks,@is_nominee)"
                    Call InitializeCommand(strDbType)
                    ' No id is sent for the nomination row itself. Several calls with the same
                    ' emp_id add several nominees.
                    Call AddParameter("@emp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("emp_id"))
                    Call AddParameter("@app_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("app_date"))
                    Call AddParameter("@name_n", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("name_n"))
                    Call AddParameter("@gender_n", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("gender_n"))
                    ' dob belongs to the _n person. The _g set has no date of birth.
                    Call AddParameter("@dob", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("dob"))
                    Call AddParameter("@relationship_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("relationship_id"))
                    Call AddParameter("@add_n", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("add_n"))
                    Call AddParameter("@country_id_n", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("country_id_n"))
                    Call AddParameter("@state_id_n", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("state_id_n"))
                    Call AddParameter("@city_id_n", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("city_id_n"))
                    Call AddParameter("@pin_code_n", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("pin_code_n"))
                    Call AddParameter("@phone_no_n", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("phone_no_n"))
                    Call AddParameter("@email_n", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("email_n"))
                    ' status is text of up to 50 characters.
                    Call AddParameter("@status", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("status"))
                    Call AddParameter("@name_g", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("name_g"))
                    Call AddParameter("@gender_g", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("gender_g"))
                    Call AddParameter("@add_g", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("add_g"))
                    Call AddParameter("@country_id_g", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("country_id_g"))
                    Call AddParameter("@state_id_g", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("state_id_g"))
                    Call AddParameter("@city_id_g", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("city_id_g"))
                    Call AddParameter("@pin_code_g", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("pin_code_g"))
                    Call AddParameter("@phone_no_g", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("phone_no_g"))
                    Call AddParameter("@email_g", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("email_g"))
                    ' Each scheme gets an Int flag followed by a Decimal share, so a share such as
                    ' 33.33 is not forced to a whole number.
                    Call AddParameter("@is_pf", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("is_pf"))
                    Call AddParameter("@pf_per", SqlDbType.Decimal, 10, Master.Tables("Master_info").Rows(0)("pf_per"))
                    Call AddParameter("@is_esic", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("is_esic"))
                    Call AddParameter("@esic_per", SqlDbType.Decimal, 10, Master.Tables("Master_info").Rows(0)("esic_per"))
                    Call AddParameter("@is_pension", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("is_pension"))
                    Call AddParameter("@pension_per", SqlDbType.Decimal, 10, Master.Tables("Master_info").Rows(0)("pension_per"))

                    Call AddParameter("@is_active", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("is_active"))
                    Call AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("mdate"))
                    Call AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    Call AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("muser"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                    ' is_nominee goes as Int.
                    Call AddParameter("@is_nominee", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("is_nominee"))

                    'end Nominee

                ElseIf strMasterTag.ToUpper = "GRATMST" Then
                    ' The column is max_AmtPayable, while the parameter and the row column are
                    ' max_amtpayable. The parameter name must match the values list, not the
                    ' column list.
                    SQL = "insert into gratuity_master (id,name,app_date,days_for_calc,min_eligible,max_eligible,is_active,cdate,mdate,cuser,muser,remarks,max_AmtPayable) values (@id,@name,@app_date,@days_for_calc,@min_eligible,@max_eligible,@is_active,@cdate,@mdate,@cuser,@muser,@remarks,@max_amtpayable)"
                    Call InitializeCommand(strDbType)
                    ' The id comes from the row, and no existing-id check is made.
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    Call AddParameter("@name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("name"))
                    Call AddParameter("@app_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("app_date"))
                    ' days_for_calc goes as Int.
                    Call AddParameter("@days_for_calc", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("days_for_calc"))
                    ' min_eligible and max_eligible go as Int. Nothing here checks that
                    ' min_eligible is not above max_eligible.
                    Call AddParameter("@min_eligible", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("min_eligible"))
                    Call AddParameter("@max_eligible", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("max_eligible"))
                    Call AddParameter("@max_amtpayable", SqlDbType.Decimal, 18, Master.Tables("Master_info").Rows(0)("max_amtpayable"))
                    ' is_active goes as Bit in this table.
                    Call AddParameter("@is_active", SqlDbType.Bit, 100, Master.Tables("Master_info").Rows(0)("is_active"))
                    Call AddParameter("@cdate", SqlDbType.DateTime, 10, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@mdate", SqlDbType.DateTime, 10, Master.Tables("Master_info").Rows(0)("mdate"))
                    Call AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    Call AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("muser"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                ElseIf strMasterTag.ToUpper = "ARREARS" Then
                    ' allow_id goes as text up to 100 characters, not as Int like the other ids in
                    ' this method.
                    SQL = "insert into arrear_master (id,name,allow_name,allow_id,app_date,calc_pf,calc_esi,is_taxable,calc_bonus,calc_gratuity,round_off,cdate,mdate,cuser,muser,is_active,remarks) values (@id,@name,@allow_name,@allow_id,@app_date,@calc_pf,@calc_esi,@is_taxable,@calc_bonus,@calc_gratuity,@round_off,@cdate,@mdate,@cuser,@muser,@is_active,@remarks)"
                    Call InitializeCommand(strDbType)
                    ' The id comes from the row, and no existing-id check is made.
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    Call AddParameter("@name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("name"))
                    ' allow_name allows 200 characters.
                    Call AddParameter("@allow_name", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("allow_name"))
                    Call AddParameter("@allow_id", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("allow_id"))
                    Call AddParameter("@app_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("app_date"))
                    ' calc_pf, calc_esi, is_taxable, calc_bonus and calc_gratuity are
                    ' 100-character text values, not Bit.
                    Call AddParameter("@calc_pf", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("calc_pf"))
                    Call AddParameter("@calc_esi", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("calc_esi"))
                    Call AddParameter("@is_taxable", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("is_taxable"))
                    Call AddParameter("@calc_bonus", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("calc_bonus"))
                    Call AddParameter("@calc_gratuity", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("calc_gratuity"))
                    ' round_off is text of up to 10 characters.
                    Call AddParameter("@round_off", SqlDbType.NVarChar, 10, Master.Tables("Master_info").Rows(0)("round_off"))
                    Call AddParameter("@cdate", SqlDbType.DateTime, 10, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@mdate", SqlDbType.DateTime, 10, Master.Tables("Master_info").Rows(0)("mdate"))
                    Call AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    Call AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("muser"))
                    Call AddParameter("@is_active", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0)("is_active"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("remarks"))
                ElseIf strMasterTag.ToUpper = "PTMST" Then
                    ' formula_txt and formula_id are stored as text, and add_month goes as
                    ' DateTime. The yearly deduction cap goes as Decimal.
                    SQL = "insert into pt_master(id,name,pt_reg_no,app_date,state_id,ded_on,calc_mode,ded_type,add_ded_type,calc_base,xmpt_4_handicap,formula_txt,formula_id,add_month,max_yr_ded,is_active,cdate,mdate,cuser,muser,remarks) values (@id,@name,@pt_reg_no,@app_date,@state_id,@ded_on,@calc_mode,@ded_type,@add_ded_type,@calc_base,@xmpt_4_handicap,@formula_txt,@formula_id,@add_month,@max_yr_ded,@is_active,@cdate,@mdate,@cuser,@muser,@remarks) "
                    Call InitializeCommand(strDbType)
                    ' The id comes from the row, and no existing-id check is made.
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    Call AddParameter("@name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("name"))
                    ' pt_reg_no is text of up to 100 characters.
                    Call AddParameter("@pt_reg_no", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("pt_reg_no"))
                    Call AddParameter("@app_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("app_date"))
                    ' state_id goes as Int.
                    Call AddParameter("@state_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("state_id"))
                    ' ded_on, calc_mode, ded_type, add_ded_type and calc_base are 100-character
                    ' text values.
                    Call AddParameter("@ded_on", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("ded_on"))
                    Call AddParameter("@calc_mode", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("calc_mode"))
                    Call AddParameter("@ded_type", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("ded_type"))
                    Call AddParameter("@add_ded_type", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("add_ded_type"))
                    Call AddParameter("@calc_base", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("calc_base"))
                    ' xmpt_4_handicap is text, not Bit.
                    Call AddParameter("@xmpt_4_handicap", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("xmpt_4_handicap"))
                    Call AddParameter("@formula_txt", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("formula_txt"))
                    Call AddParameter("@formula_id", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("formula_id"))
                    Call AddParameter("@add_month", SqlDbType.DateTime, 10, Master.Tables("Master_info").Rows(0)("add_month"))
                    Call AddParameter("@max_yr_ded", SqlDbType.Decimal, 10, Master.Tables("Master_info").Rows(0)("max_yr_ded"))
                    Call AddParameter("@is_active", SqlDbType.Bit, 100, Master.Tables("Master_info").Rows(0)("is_active"))
                    Call AddParameter("@cdate", SqlDbType.DateTime, 10, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@mdate", SqlDbType.DateTime, 10, Master.Tables("Master_info").Rows(0)("mdate"))
                    Call AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    Call AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("muser"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                    'Reimburesement
                ElseIf strMasterTag.ToUpper = "REIMBURSE" Then
                    ' max_amount is sent as text up to 50 characters, so the row value is passed
                    ' as a string.
                    SQL = "insert into reimbursement_master(id,name,disp_name,app_date,max_amount,is_active,cdate,mdate,cuser,muser,remarks) values (@id,@name,@disp_name,@app_date,@max_amount,@is_active,@cdate,@mdate,@cuser,@muser,@remarks)"
                    Call InitializeCommand(strDbType)
                    ' The id comes from the row, and no existing-id check is made.
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    Call AddParameter("@name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("name"))
                    Call AddParameter("@disp_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("disp_name"))
                    Call AddParameter("@app_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("app_date"))
                    Call AddParameter("@max_amount", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("max_amount"))
                    ' is_active goes as Bit here.
                    Call AddParameter("@is_active", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0)("is_active"))
                    Call AddParameter("@cdate", SqlDbType.DateTime, 10, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@mdate", SqlDbType.DateTime, 10, Master.Tables("Master_info").Rows(0)("mdate"))
                    Call AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    Call AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("muser"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("remarks"))

                ElseIf strMasterTag.ToUpper = "ADVANCEPAYMENT" Or strMasterTag.ToUpper = "LOANPAYMENT" Then
                    ' One table serves both kinds. LOANPAYMENT adds the loan_type_id and
                    ' interest_rate columns to the insert, and ADVANCEPAYMENT leaves them out, so
                    ' the two texts must stay in step with the conditional parameters below.
                    If strMasterTag.ToUpper = "LOANPAYMENT" Then
                        SQL = "insert into loan_advance_payment (tran_id,emp_id,tran_date,amount,installment,tot_installment,receipt_amt,pending_amt,ded_start,tag_type,loan_type_id,interest_rate,approval_id,cdate,mdate,cuser,muser,interest_amt,amt_receivable,remarks) values (@tran_id,@emp_id,@tran_date,@amount,@installment,@tot_installment,@receipt_amt,@pending_amt,@ded_start,@tag_type,@loan_type_id,@interest_rate,@approval_id,@cdate,@mdate,@cuser,@muser,@interest_amt,@amt_receivable,@remarks)"
                    Else
                        SQL = "insert into loan_advance_payment (tran_id,emp_id,tran_date,amount,installment,tot_installment,receipt_amt,pending_amt,ded_start,tag_type,approval_id,cdate,mdate,cuser,muser,interest_amt,amt_receivable,remarks) values (@tran_id,@emp_id,@tran_date,@amount,@installment,@tot_installment,@receipt_amt,@pending_amt,@ded_start,@tag_type,@approval_id,@cdate,@mdate,@cuser,@muser,@interest_amt,@amt_receivable,@remarks)"
                    End If
                    Call InitializeCommand(strDbType)
                    ' tran_id is supplied by the row and is not generated here.
                    Call AddParameter("@tran_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("tran_id"))
                    Call AddParameter("@emp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("emp_id"))
                    Call AddParameter("@tran_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("tran_date"))
                    ' amount, installment and tot_installment go as Decimal, while receipt_amt and
                    ' pending_amt go as Int.
                    Call AddParameter("@amount", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0)("amount"))
                    Call AddParameter("@installment", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0)("installment"))
                    Call AddParameter("@tot_installment", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0)("tot_installment"))
                    ' receipt_amt and pending_amt are stored as the row holds them. Nothing here
                    ' derives pending_amt from amount and receipt_amt, so amount 5000 with receipt
                    ' 0 needs the row itself to carry 5000 as pending.
                    Call AddParameter("@receipt_amt", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("receipt_amt"))
                    Call AddParameter("@pending_amt", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("pending_amt"))
                    Call AddParameter("@ded_start", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("ded_start"))
                    ' tag_type comes from the row, so the stored kind is whatever the row says,
                    ' whichever of the two tags chose this branch.
                    Call AddParameter("@tag_type", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("tag_type"))
                    Call AddParameter("@approval_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("approval_id"))
                    Call AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("mdate"))
                    Call AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    Call AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("muser"))
                    ' These two reads happen only for LOANPAYMENT. An ADVANCEPAYMENT row can lack
                    ' the loan_type_id and interest_rate columns without error, while a
                    ' LOANPAYMENT row must have both.
                    If strMasterTag.ToUpper = "LOANPAYMENT" Then
                        Call AddParameter("@loan_type_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("loan_type_id"))
                        Call AddParameter("@interest_rate", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0)("interest_rate"))
                    End If
                    ' interest_amt and amt_receivable are sent for both kinds, so an advance row
                    ' still needs both columns.
                    Call AddParameter("@interest_amt", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0)("interest_amt"))
                    Call AddParameter("@amt_receivable", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0)("amt_receivable"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                ElseIf strMasterTag.ToUpper = "ADVANCESCHEDULE" Or strMasterTag.ToUpper = "LOANSCHEDULE" Then
                    ' A LOANSCHEDULE row writes into the same loan_advance_schedule table, with
                    ' the same ten columns and the same types as the ADVANCESCHEDULE branch
                    ' earlier.
                    SQL = "insert into loan_advance_schedule(emp_id,ded_month,against_tran,receivable_amt,received_amt,cdate,mdate,cuser,muser,remarks)values(@emp_id,@ded_month,@against_tran,@receivable_amt,@received_amt,@cdate,@mdate,@cuser,@muser,@remarks)"
                    Call InitializeCommand(strDbType)
                    Call AddParameter("@emp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("emp_id"))
                    Call AddParameter("@ded_month", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("ded_month"))
                    Call AddParameter("@against_tran", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("against_tran"))
                    Call AddParameter("@receivable_amt", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("receivable_amt"))
                    Call AddParameter("@received_amt", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("received_amt"))
                    Call AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("mdate"))
                    Call AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    Call AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("muser"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("remarks"))
                ElseIf strMasterTag.ToUpper = "EMP_KYC" Then
                    ' Each call saves one document for an employee. The image goes with the other
                    ' values in the same insert.
                    SQL = "insert into emp_kyc(emp_id,doc_type,doc_no,name_on_doc,ifsc_kyc,expiry_dt,edu_qual,is_handicap,handicap_type,is_intl_wrkr,doc_image) values(@emp_id,@doc_type,@doc_no,@name_on_doc,@ifsc_kyc,@expiry_dt,@edu_qual,@is_handicap,@handicap_type,@is_intl_wrkr,@doc_image)"
                    Call InitializeCommand(strDbType)
                    ' No id is sent. A second call with the same emp_id and doc_type adds another
                    ' row.
                    Call AddParameter("@emp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("emp_id"))
                    Call AddParameter("@doc_type", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("doc_type"))
                    Call AddParameter("@doc_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("doc_no"))
                    Call AddParameter("@name_on_doc", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("name_on_doc"))
                    Call AddParameter("@ifsc_kyc", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("ifsc_kyc"))
                    ' expiry_dt goes as DateTime.
                    Call AddParameter("@expiry_dt", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("expiry_dt"))
                    Call AddParameter("@edu_qual", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("edu_qual"))
                    ' is_handicap and is_intl_wrkr go as Bit, while handicap_type is text.
                    Call AddParameter("@is_handicap", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0)("is_handicap"))
                    Call AddParameter("@handicap_type", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("handicap_type"))
                    Call AddParameter("@is_intl_wrkr", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0)("is_intl_wrkr"))
                    ' The row value must be a byte array. The declared size of -1 sends the
                    ' whole array, whatever its length.
                    Call AddParameter("@doc_image", SqlDbType.VarBinary, -1, Master.Tables("Master_info").Rows(0)("doc_image"))
                ElseIf strMasterTag.ToUpper = "FIN_YEAR" Then
                    ' assessment_year is stored as text alongside the DateTime start and end
                    ' dates.
                    SQL = "Insert into finance_year (id,year_name,start_date,end_date,tag_type,remarks,is_active,assessment_year,cdate,mdate,cuser,muser) values(@id,@year_name,@start_date,@end_date,@tag_type,@remarks,@is_active,@assessment_year,@cdate,@mdate,@cuser,@muser)"
                    Call InitializeCommand(strDbType)
                    ' The id comes from the row, and no existing-id check is made.
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    Call AddParameter("@year_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("year_name"))
                    ' start_date and end_date go as DateTime. Nothing here checks their order or
                    ' any overlap with other years.
                    Call AddParameter("@start_date", SqlDbType.DateTime, 50, Master.Tables("Master_info").Rows(0)("start_date"))
                    Call AddParameter("@end_date", SqlDbType.DateTime, 50, Master.Tables("Master_info").Rows(0)("end_date"))
                    ' tag_type allows 80 characters here.
                    Call AddParameter("@tag_type", SqlDbType.NVarChar, 80, Master.Tables("Master_info").Rows(0)("tag_type"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("remarks"))
                    Call AddParameter("@is_active", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0)("is_active"))
                    Call AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("mdate"))
                    Call AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    Call AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("muser"))
                    ' assessment_year is added last, though it sits in the middle of the column
                    ' list. It binds by name, so this is fine.
                    Call AddParameter("@assessment_year", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("assessment_year"))
                ElseIf strMasterTag.ToUpper = "TDS_SLAB" Then
                    ' fin_year goes as Int here. Every amount and rate of the slab is stored as
                    ' given, and no tax is worked out here.
                    SQL = "insert into slab_master_tds(id,disp_pos,date_apply,fin_year,tax_category,min_amt,max_amt,tax_rate,base_tax_amt,sur_exampt_rate,sur_rate,edu_cess_rate,add_Cess_Rate,for_next_base,is_active,cdate,mdate,cuser,muser) values(@id,@disp_pos,@date_apply,@fin_year,@tax_category,@min_amt,@max_amt,@tax_rate,@base_tax_amt,@sur_exampt_rate,@sur_rate,@edu_cess_rate,@add_Cess_Rate,@for_next_base,@is_active,@cdate,@mdate,@cuser,@muser)"
                    Call InitializeCommand(strDbType)
                    ' id and disp_pos are separate Int values from the row.
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    Call AddParameter("@disp_pos", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("disp_pos"))
                    Call AddParameter("@date_apply", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("date_apply"))
                    ' fin_year goes as Int.
                    Call AddParameter("@fin_year", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("fin_year"))
                    Call AddParameter("@tax_category", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("tax_category"))
                    ' min_amt and max_amt go as Decimal. Nothing here checks that the slab does
                    ' not overlap another slab for the same year and category.
                    Call AddParameter("@min_amt", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0)("min_amt"))
                    Call AddParameter("@max_amt", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0)("max_amt"))
                    ' tax_rate, the surcharge rates and the cess rates go as Decimal, so
                    ' fractional rates keep their decimals.
                    Call AddParameter("@tax_rate", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0)("tax_rate"))
                    Call AddParameter("@base_tax_amt", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0)("base_tax_amt"))
                    Call AddParameter("@sur_exampt_rate", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0)("sur_exampt_rate"))
                    Call AddParameter("@sur_rate", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0)("sur_rate"))
                    Call AddParameter("@edu_cess_rate", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0)("edu_cess_rate"))
                    Call AddParameter("@add_Cess_Rate", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0)("add_Cess_Rate"))
                    ' for_next_base goes as Decimal.
                    Call AddParameter("@for_next_base", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0)("for_next_base"))
                    Call AddParameter("@is_active", SqlDbType.Bit, 1, Master.Tables("Master_info").Rows(0)("is_active"))
                    Call AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("mdate"))
                    Call AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    Call AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("muser"))
                ElseIf strMasterTag.ToUpper = "SAVING_INVESTMENT" Then
                    ' The two parts join as "Values (" with the space kept at the end of the first
                    ' part. p_id and Level are stored as given.
                    SQL = "Insert into TdsSectionMst (id,p_id,fin_year,Level,alw_nature,SecName,MinLimit,MaxLimit,MinCacMode,MaxCacMode,LeastMost,disp_pos,parent_type,section_no)Values " & _
                        "(@id,@p_id,@fin_year,@Level,@alw_nature,@SecName,@MinLimit,@MaxLimit,@MinCacMode,@MaxCacMode,@LeastMost,@disp_pos,@parent_type,@section_no)"
                    Call InitializeCommand(strDbType)
                    ' The id comes from the row, and no existing-id check is made.
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    ' p_id goes as Int, and a top-level section still needs the column.
                    Call AddParameter("@p_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("p_id"))
                    Call AddParameter("@fin_year", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("fin_year"))
                    ' The parameter is @Level, but the row column read is "level". DataRow lookup
                    ' by name falls back to a case-insensitive match, so a column named "Level"
                    ' also works, as long as no two columns differ only by case.
                    Call AddParameter("@Level", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("level"))
                    Call AddParameter("@alw_nature", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("alw_nature"))
                    Call AddParameter("@SecName", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("SecName"))
                    ' MinLimit and MaxLimit go as Decimal.
                    Call AddParameter("@MinLimit", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0)("MinLimit"))
                    Call AddParameter("@MaxLimit", SqlDbType.Decimal, 32, Master.Tables("Master_info").Rows(0)("MaxLimit"))
                    ' MinCacMode, MaxCacMode and LeastMost are text values.
                    Call AddParameter("@MinCacMode", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("MinCacMode"))
                    Call AddParameter("@MaxCacMode", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("MaxCacMode"))
                    Call AddParameter("@LeastMost", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("LeastMost"))
                    Call AddParameter("@disp_pos", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("disp_pos"))
                    ' parent_type and section_no are text.
                    Call AddParameter("@parent_type", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("parent_type"))
                    Call AddParameter("@section_no", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("section_no"))

                ElseIf strMasterTag.ToUpper = "PERQUSITIS_MST" Then
                    ' The tag is matched exactly as spelled here, so callers must send
                    ' PERQUSITIS_MST with this spelling. disp_pos goes as text for this table.
                    SQL = "insert into Perquisites_Mst (id,fin_year,Grp_name,PerkName,Calctype,Rate,Formula,disp_pos)Values" & _
                    "(@id,@fin_year,@Grp_name,@PerkName,@Calctype,@Rate,@Formula,@disp_pos)"
                    Call InitializeCommand(strDbType)
                    ' id and fin_year go as Int.
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    Call AddParameter("@fin_year", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("fin_year"))
                    Call AddParameter("@Grp_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("Grp_name"))
                    ' PerkName allows 200 characters.
                    Call AddParameter("@PerkName", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("PerkName"))
                    Call AddParameter("@Calctype", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("Calctype"))
                    ' Rate goes as Decimal.
                    Call AddParameter("@Rate", SqlDbType.Decimal, 6, Master.Tables("Master_info").Rows(0)("Rate"))
                    ' Formula is text of up to 50 characters.
                    Call AddParameter("@Formula", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("Formula"))
                    Call AddParameter("@disp_pos", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("disp_pos"))

                ElseIf strMasterTag.ToUpper = "VDA" Then
                    ' This is another positional exec, so the three names must stay in the order
                    ' the procedure declares them. 4000 is the largest NVarChar length short of
                    ' MAX, so a longer Emp_Table value does not fit the declared size.
                    SQL = "exec [sp_InsertAlwFormula] @Emp_Table,@Amount,@Alw_id"
                    Call InitializeCommand(strDbType)
                    ' Emp_Table is one text value, and whatever it holds goes to the procedure
                    ' whole.
                    Call AddParameter("@Emp_Table", SqlDbType.NVarChar, 4000, Master.Tables("Master_info").Rows(0)("Emp_Table"))
                    ' Amount goes as Decimal.
                    Call AddParameter("@Amount", SqlDbType.Decimal, 18, Master.Tables("Master_info").Rows(0)("Amount"))
                    ' Alw_id goes as Int.
                    Call AddParameter("@Alw_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("Alw_id"))
                ElseIf strMasterTag.ToUpper = "CALC_MONTH" Then
                    ' IsCalcMonth and IsCalcSalary go as Bit, so the row needs values that convert
                    ' to Boolean.
                    SQL = "insert into calc_month (id,att_month,IsCalcMonth,cuser,cdate,IsCalcSalary) values(@id,@att_month,@isCalcMonth,@cuser,@cdate,@isCalcSalary)"
                    Call InitializeCommand(strDbType)
                    ' The id comes from the row, and no existing-id check is made.
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    ' att_month goes as DateTime.
                    Call AddParameter("@att_month", SqlDbType.DateTime, 50, Master.Tables("Master_info").Rows(0)("att_month"))
                    Call AddParameter("@isCalcMonth", SqlDbType.Bit, 50, Master.Tables("Master_info").Rows(0)("isCalcMonth"))
                    ' cuser goes as Int.
                    Call AddParameter("@cuser", SqlDbType.Int, 50, Master.Tables("Master_info").Rows(0)("cuser"))
                    Call AddParameter("@cdate", SqlDbType.DateTime, 10, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@isCalcSalary", SqlDbType.Bit, 50, Master.Tables("Master_info").Rows(0)("isCalcSalary"))
                ElseIf strMasterTag.ToUpper = "LEAVE_ENCASHMENT" Or strMasterTag.ToUpper = "COMPOFF_ENCASH" Then
                    ' Both tags write to the same table and take encash_days off the matching
                    ' emp_leave balance. For example, a balance of 10 with 4 days encashed leaves
                    ' 6. The tag itself is not stored; only the row's leave_tag value goes into
                    ' Leave_Tag. As with leave entries, a missing emp_leave row leaves the insert
                    ' in place with no balance change, and nothing checks that the balance covers
                    ' the days.
                    SQL = "insert into leave_encash_entry (att_month,emp_id,leave_group,leave_id,for_year,encash_days,remarks,cdate,cuser,approval_id,Leave_Tag,tran_id) values (@att_month,@emp_id,@leave_group,@leave_id,@for_year,@encash_days,@remarks,@cdate,@cuser,@approval_id,@leave_tag,@tran_id) update emp_leave set balance=(balance-@encash_days) where employee_id=@emp_id and leave_id=@leave_id and leave_group=@leave_group"
                    Call InitializeCommand(strDbType)
                    ' The row must have an sno_id column for this read to succeed.
                    Call AddParameter("@sno_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("sno_id"))
                    ' emp_id fills both the emp_id column and the update's employee_id match, so
                    ' the encashment always reduces the same employee's balance.
                    Call AddParameter("@emp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("emp_id"))
                    Call AddParameter("@leave_group", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("leave_group"))
                    Call AddParameter("@leave_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("leave_id"))
                    ' These parameters are added in a different order from the column list, which
                    ' is fine because they bind by name.
                    Call AddParameter("@att_month", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("att_month"))
                    ' encash_days goes as Decimal and feeds both the insert and the update, so 2.5
                    ' days on a balance of 8 leaves 5.5.
                    Call AddParameter("@encash_days", SqlDbType.Decimal, 10, Master.Tables("Master_info").Rows(0)("encash_days"))
                    Call AddParameter("@approval_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("approval_id"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("remarks"))
                    ' for_year is stored on the entry but plays no part in the update's WHERE
                    ' clause.
                    Call AddParameter("@for_year", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("for_year"))
                    Call AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("cdate"))
                    Call AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    ' leave_tag is text of up to 100 characters.
                    Call AddParameter("@leave_tag", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("leave_tag"))
                    ' tran_id goes as Int.
                    Call AddParameter("@tran_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("tran_id"))

                ElseIf strMasterTag.ToUpper = "COMPOFF_ENTRY" Then
                    ' This has the same shape as LEAVE_ENTRY: the entry is inserted, and the same
                    ' @taken comes off the matching emp_leave balance. A one-day comp-off on a
                    ' balance of 3 leaves 2, and a missing balance row means no change.
                    SQL = "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved, approval_id,reason,remarks,Tran_id,start_time,end_time,backup_emp) values (@id,@employee_id,@leave_group,@leave_id,@leave_from,@leave_till,@leave_status,@taken,@is_approved, @approval_id,@reason,@remarks,@Tran_id,@start_time,@end_time,@backupemp_Id) update emp_leave set balance=(balance-@taken) where employee_id=@employee_id and leave_id=@leave_id and leave_group=@leave_group"
                    Call InitializeCommand(strDbType)
                    Call AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    ' employee_id, leave_group and leave_id are each used in both the insert and
                    ' the update's match.
                    Call AddParameter("@employee_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                    Call AddParameter("@leave_group", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("leave_group"))
                    Call AddParameter("@leave_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("leave_id"))
                    Call AddParameter("@leave_from", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("leave_from"))
                    Call AddParameter("@leave_till", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("leave_till"))
                    Call AddParameter("@leave_status", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("leave_status"))
                    ' taken goes as Decimal.
                    Call AddParameter("@taken", SqlDbType.Decimal, 10, Master.Tables("Master_info").Rows(0)("taken"))
                    Call AddParameter("@is_approved", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("is_approved"))
                    Call AddParameter("@approval_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("approval_id"))
                    Call AddParameter("@reason", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("reason"))
                    Call AddParameter("@remarks", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("remarks"))
                    ' Tran_id is added before start_time here, matching its place in the column
                    ' list, but position has no effect on binding.
                    Call AddParameter("@Tran_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("Tran_id"))
                    Call AddParameter("@start_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("start_time"))
                    Call AddParameter("@end_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("end_time"))
                    ' The parameter and the row column are backupemp_Id, and they fill the
                    ' backup_emp column, as in LEAVE_ENTRY.
                    Call AddParameter("@backupemp_Id", SqlDbType.NVarChar, 16, Master.Tables("Master_info").Rows(0)("backupemp_Id"))

                End If
            Else
                ' Here the value is upper-cased but not trimmed. " access " with spaces takes the
                ' Oracle path below, and so does an empty strDbType.
                If strDbType.ToUpper() = "ACCESS" Then
                    ' AddMaster_Access is called as a statement, so no result of it is kept here.
                    AddMaster_Access(Master, strDbType)
                    ' Only LEAVE_ENTRY leaves the Access path early. Every other tag continues to
                    ' ExecuteStoredProcedure below.
                    If strMasterTag.ToUpper = "LEAVE_ENTRY" Then

                        ' The result comes from AddMaster_Multiple over arrQuery and strConstring,
                        ' not from ExecuteStoredProcedure, and Exit Function skips the shared call
                        ' below. arrQuery and strConstring are not declared in this method.
                        AddMaster = AddMaster_Multiple(strConstring, arrQuery, strDbType)
                        Exit Function
                    End If
                Else
                    ' Every strDbType that is neither "SQL" after trimming nor "ACCESS" after
                    ' upper-casing lands here. This path then continues to ExecuteStoredProcedure,
                    ' like the Access path.
                    AddMaster_Oracle(Master, strDbType)
                End If
            End If

            ' This runs the command built above for the SQL path, or whatever the Access or Oracle
            ' helper prepared. When strMasterTag matches no SQL branch, this method builds no
            ' command, and this line still runs.
            AddMaster = ExecuteStoredProcedure(strDbType)
        Catch ex As Exception
            ' Callers always receive a plain Exception carrying the original message. The original
            ' exception's own type and stack trace are not passed on, only its InnerException, so
            ' callers cannot catch a specific provider exception type from this method.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function
#End Region


End Class
