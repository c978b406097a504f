' Builds an Oracle insert for one master record from the first row of the DataSet's Master_info
' table. The upper-cased strMasterTag field picks a branch. Each branch puts a stored procedure
' name or an INSERT statement into the SQL field, calls InitializeCommand with the caller's
' database type, then binds the needed columns of that row with AddParameter. Every branch keeps
' that order: SQL first, then InitializeCommand, then the parameters. The method reads
' strMasterTag as state set before the call and does not execute the statement itself; its only
' effect is the prepared SQL text and parameters.
Imports System.Data.SqlClient
Imports System.Data.OleDb

Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess.Types
Partial Public Class DalCommonMaster
    Inherits DALBase

    ''' <summary>
    ''' Chooses the target from strMasterTag and binds Master.Tables("Master_info").Rows(0) column
    ''' by column; strDbtype is only passed on to InitializeCommand. Preconditions: strMasterTag is
    ''' set, Master holds a table named Master_info with at least one row, and that row has every
    ''' column the chosen branch reads. Otherwise the DataSet lookup throws (NullReferenceException
    ''' for a missing table, IndexOutOfRangeException for no rows, ArgumentException for a missing
    ''' column) and the Catch rewraps it. Rows after the first are ignored, so each record needs its
    ''' own call with that record in row 0.
    ''' </summary>
    Private Sub AddMaster_Oracle(ByVal Master As DataSet, ByVal strDbtype As String)
        ' Failures in the lookups or in binding go to the Catch below. A tag that matches no
        ' branch is not a failure: no branch runs, so SQL is not assigned, InitializeCommand is
        ' not called and no parameter is added.
        Try
            ' Each test upper-cases strMasterTag again, so matching ignores case. For example
            ' "empmst" and "EmpMst" both become "EMPMST" and take this branch. Branches are tested
            ' top to bottom and the first match wins; no tag string appears in two branches, so
            ' their order does not change the result. ToUpper follows the current culture's casing
            ' rules. A Nothing strMasterTag throws on this first ToUpper, and the Catch rewraps
            ' that exception.
            If strMasterTag.ToUpper = "EMPMST" Then


                ' The employee insert is the largest branch, and every column below goes to
                ' sp_Add_employees. ODP.NET binds parameters by position unless the command's
                ' BindByName is enabled. The order of these AddParameter calls must therefore
                ' follow the procedure's argument order. Adding or moving a parameter is only
                ' consistent if the procedure's argument list changes the same way.
                SQL = "sp_Add_employees"
                ' strDbtype reaches InitializeCommand unchanged. This call comes after SQL is
                ' assigned and before the first AddParameter, the same sequence every branch uses;
                ' moving it after the parameters would break that sequence.
                InitializeCommand(strDbtype)
                ' AddParameter is called with name, OracleDbType, size, value and direction, in
                ' that order. The value is the raw object from the DataRow indexer. A null cell
                ' arrives as DBNull.Value and is bound as a database NULL, with no conversion
                ' here. Every parameter in this method is an input, so nothing is read back after
                ' execution, including the id.
                AddParameter(":employee_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("employee_id"), ParameterDirection.Input)
                ' For text parameters the size is the declared width handed to the provider; keep
                ' it in step with the procedure argument when a width changes. For Int32 and Date
                ' parameters the size argument (32 or 16 throughout) does not limit the value.
                AddParameter(":employee_code", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("employee_code"), ParameterDirection.Input)
                AddParameter(":employee_fname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("employee_fname"), ParameterDirection.Input)
                AddParameter(":employee_lname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("employee_lname"), ParameterDirection.Input)
                AddParameter(":gender", OracleDbType.NVarchar2, 10, Master.Tables("Master_info").Rows(0)("gender"), ParameterDirection.Input)
                ' The company, branch, department, designation, grade and category ids are bound
                ' as Int32 exactly as the row holds them. Nothing here checks them against their
                ' master tables.
                AddParameter(":comp_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("comp_id"), ParameterDirection.Input)
                AddParameter(":branch_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("branch_id"), ParameterDirection.Input)
                AddParameter(":department_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("department_id"), ParameterDirection.Input)
                AddParameter(":designation_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("designation_id"), ParameterDirection.Input)
                AddParameter(":grade_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("grade_id"), ParameterDirection.Input)
                AddParameter(":category_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("category_id"), ParameterDirection.Input)

                ' Date parameters carry the row's DateTime as it is. Oracle DATE keeps both the
                ' date and the time of day, so any time part in the cell is sent as well.
                AddParameter(":birth_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("birth_date"), ParameterDirection.Input)

                AddParameter(":join_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("join_date"), ParameterDirection.Input)
                ' confirm_date is bound like the other dates. A DBNull cell binds NULL, so an
                ' employee without a confirmation date can still be added as long as the column
                ' exists in the row.
                AddParameter(":confirm_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("confirm_date"), ParameterDirection.Input)

                ' The resignation, leaving and retirement dates are always bound, even for a new
                ' employee. Master_info must therefore contain these columns even when their cells
                ' are DBNull.
                AddParameter(":resig_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("resig_date"), ParameterDirection.Input)
                AddParameter(":left_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("left_date"), ParameterDirection.Input)
                AddParameter(":retire_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("retire_date"), ParameterDirection.Input)



                ' Several column names are in mixed case (birth_Place, Social_Status,
                ' spouse_Lname, Marriage_Date). DataRow lookup by column name ignores case unless
                ' the table has two columns whose names differ only in case. The Oracle parameter
                ' names keep the spelling written here.
                AddParameter(":birth_Place", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("birth_Place"), ParameterDirection.Input)
                AddParameter(":card_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("card_no"), ParameterDirection.Input)
                ' The RFID number and the device group are 100 wide, and the other device fields
                ' are 50. The row's values are sent as they are, and this method neither trims nor
                ' validates them.
                AddParameter(":EmployeeRFIDNumber", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("EmployeeRFIDNumber"), ParameterDirection.Input)
                AddParameter(":employment_type", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("employment_type"), ParameterDirection.Input)
                ' Device and login credentials are bound straight from the row like every other
                ' text column; no transformation happens in this method.
                AddParameter(":EmployeeDevicePassword", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("EmployeeDevicePassword"), ParameterDirection.Input)
                AddParameter(":EmployeeDeviceGroup", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("EmployeeDeviceGroup"), ParameterDirection.Input)
                AddParameter(":father_fname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("father_fname"), ParameterDirection.Input)
                AddParameter(":father_lname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("father_lname"), ParameterDirection.Input)
                ' Column and parameter names here must match the row's column names exactly, apart
                ' from case, for the lookup to succeed, including monther_fname and monther_lname
                ' as spelled.
                AddParameter(":monther_fname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("monther_fname"), ParameterDirection.Input)
                AddParameter(":monther_lname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("monther_lname"), ParameterDirection.Input)
                ' The residential address block has two 100-wide text lines, country, state and
                ' city as Int32 ids, and a pin code. The permanent address block further down
                ' mirrors it field for field.
                AddParameter(":res_address1", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("res_address1"), ParameterDirection.Input)
                AddParameter(":res_address2", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("res_address2"), ParameterDirection.Input)
                AddParameter(":res_country_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("res_country_id"), ParameterDirection.Input)
                AddParameter(":res_state_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("res_state_id"), ParameterDirection.Input)
                AddParameter(":res_city_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("res_city_id"), ParameterDirection.Input)
                ' Pin codes are bound as Varchar2 rather than NVarchar2, unlike the surrounding
                ' text fields. The row's value must therefore be representable in the database
                ' character set.
                AddParameter(":res_pincode", OracleDbType.Varchar2, 20, Master.Tables("Master_info").Rows(0)("res_pincode"), ParameterDirection.Input)
                ' The permanent address uses the same types and widths as the residential one. A
                ' caller that copies one address to the other must fill both sets of columns in
                ' the row, because each is bound separately.
                AddParameter(":per_address1", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("per_address1"), ParameterDirection.Input)
                AddParameter(":per_address2", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("per_address2"), ParameterDirection.Input)
                AddParameter(":per_country_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("per_country_id"), ParameterDirection.Input)
                AddParameter(":per_state_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("per_state_id"), ParameterDirection.Input)
                AddParameter(":per_city_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("per_city_id"), ParameterDirection.Input)
                AddParameter(":per_pincode", OracleDbType.Varchar2, 20, Master.Tables("Master_info").Rows(0)("per_pincode"), ParameterDirection.Input)
                ' Phone and mobile numbers are text of up to 50 characters, not numbers, so
                ' leading zeros and symbols in the row's value are kept.
                AddParameter(":res_phone_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("res_phone_no"), ParameterDirection.Input)
                AddParameter(":res_mobile_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("res_mobile_no"), ParameterDirection.Input)
                AddParameter(":email", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("email"), ParameterDirection.Input)
                ' bloodgroup, nationality, religion and Social_Status are bound as Int32 ids, not
                ' names. By contrast, marital_status and physical_status are text.
                AddParameter(":bloodgroup", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("bloodgroup"), ParameterDirection.Input)
                AddParameter(":physical_status", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("physical_status"), ParameterDirection.Input)
                AddParameter(":extension_no", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("extension_no"), ParameterDirection.Input)
                ' login_name and login_password are both 50-wide text taken directly from the row.
                AddParameter(":login_name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("login_name"), ParameterDirection.Input)
                AddParameter(":login_password", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("login_password"), ParameterDirection.Input)

                ' The holiday, leave, pay and shift group references are Int32 ids. A DBNull in
                ' any of them binds NULL rather than zero.
                AddParameter(":holiday_group", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("holiday_group"), ParameterDirection.Input)
                AddParameter(":leave_group", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("leave_group"), ParameterDirection.Input)
                AddParameter(":paygroup_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("paygroup_id"), ParameterDirection.Input)
                AddParameter(":shift_groupid", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("shift_groupid"), ParameterDirection.Input)
                ' Fields ending in _alwd (ot_alwd, bonus_alwd, pf_alwd, esi_alwd, autoshift_alwd)
                ' are three-character text values, not booleans. The row must already hold them in
                ' the form the procedure stores.
                AddParameter(":ot_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("ot_alwd"), ParameterDirection.Input)
                AddParameter(":ot_grp_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("ot_grp_id"), ParameterDirection.Input)
                AddParameter(":bonus_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("bonus_alwd"), ParameterDirection.Input)
                AddParameter(":bonus_grp_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("bonus_grp_id"), ParameterDirection.Input)
                ' shift_roasterid is spelled this way in both the parameter and the row column;
                ' the row must use the same name.
                AddParameter(":shift_roasterid", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("shift_roasterid"), ParameterDirection.Input)

                AddParameter(":marital_status", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("marital_status"), ParameterDirection.Input)
                AddParameter(":nationality", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("nationality"), ParameterDirection.Input)
                AddParameter(":religion", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("religion"), ParameterDirection.Input)
                AddParameter(":Social_Status", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("Social_Status"), ParameterDirection.Input)
                AddParameter(":machine_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("machine_no"), ParameterDirection.Input)
                ' The bank account, bank name and branch name are free text for the employee. They
                ' are not ids pointing to the bank master that the BANKMST branch writes.
                AddParameter(":bank_account", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("bank_account"), ParameterDirection.Input)
                AddParameter(":bank_name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("bank_name"), ParameterDirection.Input)
                AddParameter(":bank_branch_name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("bank_branch_name"), ParameterDirection.Input)
                ' code_ifsc is 30-wide text here, whereas the bank master branch binds its own
                ' ifsc_code at width 20.
                AddParameter(":code_ifsc", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("code_ifsc"), ParameterDirection.Input)
                AddParameter(":reason_resign", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("reason_resign"), ParameterDirection.Input)

                ' The provident fund and ESI flags and numbers come as pairs: a three-character
                ' _alwd flag followed by a 30-wide number.
                AddParameter(":pf_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("pf_alwd"), ParameterDirection.Input)
                AddParameter(":pf_no", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("pf_no"), ParameterDirection.Input)
                AddParameter(":esi_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("esi_alwd"), ParameterDirection.Input)
                AddParameter(":esi_no", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("esi_no"), ParameterDirection.Input)
                ' Marriage_Date is bound as a Date like the other dates; it is separate from the
                ' spouse names that follow.
                AddParameter(":Marriage_Date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("Marriage_Date"), ParameterDirection.Input)

                AddParameter(":Emergency_No", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("Emergency_No"), ParameterDirection.Input)
                AddParameter(":spouse_fname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("spouse_fname"), ParameterDirection.Input)
                AddParameter(":spouse_Lname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("spouse_Lname"), ParameterDirection.Input)
                ' Passport, driving licence and badge numbers are text, and each is paired with
                ' its own Date parameter.
                AddParameter(":passport_no", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("passport_no"), ParameterDirection.Input)
                AddParameter(":passport_valid_dt", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("passport_valid_dt"), ParameterDirection.Input)
                AddParameter(":drive_licence_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("drive_licence_no"), ParameterDirection.Input)
                AddParameter(":drive_licence_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("drive_licence_date"), ParameterDirection.Input)

                AddParameter(":drive_badge_Number", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("drive_badge_Number"), ParameterDirection.Input)
                AddParameter(":drive_badge_exp_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("drive_badge_exp_date"), ParameterDirection.Input)


                ' Election_card_number is 50-wide text.
                AddParameter(":Election_card_number", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("Election_card_number"), ParameterDirection.Input)


                ' Emp_Height_cms is the only Decimal parameter in the employee branch, so a
                ' fractional height such as 172.5 is sent unchanged. The numeric fields around it
                ' are Int32.
                AddParameter(":Emp_Height_cms", OracleDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("Emp_Height_cms"), ParameterDirection.Input)
                AddParameter(":Emp_identy_mark", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("Emp_identy_mark"), ParameterDirection.Input)
                AddParameter(":Emp_DoctorName", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("Emp_DoctorName"), ParameterDirection.Input)
                AddParameter(":Emp_lwf_number", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("Emp_lwf_number"), ParameterDirection.Input)
                ' Total_child and Total_child_studying are independent Int32 values. Nothing here
                ' checks that the studying count stays within the total.
                AddParameter(":Total_child", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("Total_child"), ParameterDirection.Input)
                AddParameter(":Total_child_studying", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("Total_child_studying"), ParameterDirection.Input)

                ' shift_id is bound alongside shift_groupid and shift_roasterid; all three are
                ' sent, and choosing between them is not done here.
                AddParameter(":shift_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("shift_id"), ParameterDirection.Input)

                AddParameter(":dev_admin", OracleDbType.NVarchar2, 10, Master.Tables("Master_info").Rows(0)("dev_admin"), ParameterDirection.Input)
                ' is_active is an Int32 taken from the row rather than a fixed value. A new
                ' employee therefore gets whatever state the caller placed in that cell.
                AddParameter(":is_active", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("is_active"), ParameterDirection.Input)
                ' allowed_location is the widest parameter in the method at 2000 characters.
                ' Whatever list or text the row holds is sent as one string.
                AddParameter(":allowed_location", OracleDbType.NVarchar2, 2000, Master.Tables("Master_info").Rows(0)("allowed_location"), ParameterDirection.Input)
                AddParameter(":mode_of_payment", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("mode_of_payment"), ParameterDirection.Input)
                ' This is the last employee parameter. Under positional binding, a new trailing
                ' procedure argument goes after this line.
                AddParameter(":autoshift_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("autoshift_alwd"), ParameterDirection.Input)


            ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or _
            strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" Or _
            strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" Or strMasterTag.ToUpper = "NATIONALITY" _
             Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = "LEAVETYPE" Or _
            strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "ROLE" Then

                ' Eleven tags (DEPARTMENT through ROLE) share this procedure and this
                ' five-parameter layout. strMasterTag only selects the branch and is never bound.
                ' The procedure learns the kind of record from the row's tag_type column alone.
                ' For example, with strMasterTag "Religion", this branch runs, but the value sent
                ' is whatever the row's tag_type holds; nothing here checks that the two agree.
                SQL = "sp_Add_emp_common_master"
                InitializeCommand(strDbtype)
                ' The row's id is sent as an input. This method returns nothing, so it provides no
                ' generated id back to the caller.
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":tag_type", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("tag_type"), ParameterDirection.Input)
                ' Here remarks is read from the row at width 200, unlike the SHIFTGROUP branch,
                ' which reuses this procedure with a literal remarks value.
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)
                ' disp_name is 100 wide in this branch and only 20 wide in the SHIFTGROUP branch,
                ' although both send it to the same procedure.
                AddParameter(":disp_name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("disp_name"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "BRANCH" Then

                ' A branch record combines an address with country, state and city ids; contact
                ' details; the auto_series, prefix, suffix, start_no, numeric_width and pad_char
                ' settings; and provident fund and ESIC fields.
                SQL = "sp_Add_branch_master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                ' addressL1 and addressL2 are 100-wide text lines, the same widths the company
                ' branch uses.
                AddParameter(":addressL1", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("addressL1"), ParameterDirection.Input)
                AddParameter(":addressL2", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("addressL2"), ParameterDirection.Input)
                ' The country, state and city are Int32 ids here, whereas the company branch sends
                ' names for the same places.
                AddParameter(":country_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("country_id"), ParameterDirection.Input)
                AddParameter(":state_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("state_id"), ParameterDirection.Input)
                AddParameter(":city_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("city_id"), ParameterDirection.Input)
                AddParameter(":pin_code", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("pin_code"), ParameterDirection.Input)
                AddParameter(":branch_phoneno", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("branch_phoneno"), ParameterDirection.Input)
                AddParameter(":branch_mobileno", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("branch_mobileno"), ParameterDirection.Input)
                AddParameter(":branch_email", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("branch_email"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)
                ' auto_series is a three-character text flag like the _alwd fields elsewhere, and
                ' prefix and suffix are at most 10 characters each.
                AddParameter(":auto_series", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("auto_series"), ParameterDirection.Input)
                AddParameter(":prefix", OracleDbType.NVarchar2, 10, Master.Tables("Master_info").Rows(0)("prefix"), ParameterDirection.Input)
                AddParameter(":suffix", OracleDbType.NVarchar2, 10, Master.Tables("Master_info").Rows(0)("suffix"), ParameterDirection.Input)
                ' start_no and numeric_width are passed with size 16 rather than the 32 used for
                ' other Int32 parameters. For Int32 the size does not constrain the value.
                AddParameter(":start_no", OracleDbType.Int32, 16, Master.Tables("Master_info").Rows(0)("start_no"), ParameterDirection.Input)
                AddParameter(":numeric_width", OracleDbType.Int32, 16, Master.Tables("Master_info").Rows(0)("numeric_width"), ParameterDirection.Input)
                ' pad_char is declared one character wide, so the row should hold a single
                ' character.
                AddParameter(":pad_char", OracleDbType.NVarchar2, 1, Master.Tables("Master_info").Rows(0)("pad_char"), ParameterDirection.Input)
                ' The provident fund block has a flag, a 50-wide number, a start Date and an
                ' office name. The ESIC block below repeats the same shape.
                AddParameter(":pf_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("pf_alwd"), ParameterDirection.Input)
                AddParameter(":pf_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("pf_no"), ParameterDirection.Input)
                AddParameter(":pf_startfrom", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("pf_startfrom"), ParameterDirection.Input)
                AddParameter(":pf_office", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("pf_office"), ParameterDirection.Input)

                ' The ESIC fields mirror the provident fund fields in order and width, so both
                ' blocks need the same set of columns in the row.
                AddParameter(":esic_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("esic_alwd"), ParameterDirection.Input)
                AddParameter(":esic_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("esic_no"), ParameterDirection.Input)
                AddParameter(":esic_startfrom", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("esic_startfrom"), ParameterDirection.Input)
                AddParameter(":esic_office", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("esic_office"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "COUNTRY" Or strMasterTag.ToUpper = "STATE" Or strMasterTag.ToUpper = "CITY" Then

                ' COUNTRY, STATE and CITY share one procedure and one layout. The row's parent_id
                ' and tag_type are what the procedure receives, not strMasterTag.
                SQL = "sp_Add_country_state_city"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":parent_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("parent_id"), ParameterDirection.Input)
                AddParameter(":tag_type", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("tag_type"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)
                ' pin_code and std_code are sent for every level, so a country or state row must
                ' still contain these columns, even as DBNull.
                AddParameter(":pin_code", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("pin_code"), ParameterDirection.Input)
                AddParameter(":std_code", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("std_code"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                ' The shift master binds shift_start, shift_end and halfday_end as
                ' OracleDbType.Date. The row must hold DateTime values, and their full
                ' date-and-time value is sent.
                SQL = "sp_Add_shift_master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":disp_name", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("disp_name"), ParameterDirection.Input)
                AddParameter(":shift_start", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("shift_start"), ParameterDirection.Input)
                AddParameter(":shift_end", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("shift_end"), ParameterDirection.Input)
                ' shift_minute, expected_minute and totalbreak_no are Int32 counts taken from the
                ' row. They are not computed from the start and end times here, so the caller must
                ' keep them consistent.
                AddParameter(":shift_minute", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("shift_minute"), ParameterDirection.Input)
                AddParameter(":expected_minute", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("expected_minute"), ParameterDirection.Input)
                AddParameter(":totalbreak_no", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("totalbreak_no"), ParameterDirection.Input)
                ' apply_month is a full Date, so the day and time parts of the row's value are
                ' sent as well.
                AddParameter(":apply_month", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("apply_month"), ParameterDirection.Input)
                ' shift_status is the only OracleDbType.Char parameter in the method, fixed at one
                ' character.
                AddParameter(":shift_status", OracleDbType.Char, 1, Master.Tables("Master_info").Rows(0)("shift_status"), ParameterDirection.Input)

                AddParameter(":halfday_end", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("halfday_end"), ParameterDirection.Input)
                AddParameter(":halfday_minwork", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("halfday_minwork"), ParameterDirection.Input)
                ' grace_before and grace_after are Int32 values that are sent unchanged, with no
                ' range check here.
                AddParameter(":grace_before", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("grace_before"), ParameterDirection.Input)
                AddParameter(":grace_after", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("grace_after"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "SHIFTBREAK" Then

                ' Break rows are keyed by shift_id, not by an id of their own. The row must carry
                ' the owning shift's id, and each call adds one break.
                SQL = "sp_Add_shiftbreak_dtl"
                InitializeCommand(strDbtype)
                AddParameter(":shift_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("shift_id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":start_time", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("start_time"), ParameterDirection.Input)
                AddParameter(":end_time", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("end_time"), ParameterDirection.Input)
                ' Total_minute is supplied by the row and is not derived here from start_time and
                ' end_time.
                AddParameter(":Total_minute", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("Total_minute"), ParameterDirection.Input)
                AddParameter(":applicable_month", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("applicable_month"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "SHIFTGROUP" Then
                ' This is the same procedure as the common-master branch, but disp_name and
                ' remarks are declared 20 wide instead of 100 and 200.
                SQL = "sp_Add_emp_common_master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":tag_type", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("tag_type"), ParameterDirection.Input)
                ' remarks is bound to a literal instead of a row column. Master_info therefore
                ' needs no remarks column for this tag, and any remarks in the row are ignored.
                AddParameter(":remarks", OracleDbType.NVarchar2, 20, "", ParameterDirection.Input)
                AddParameter(":disp_name", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("disp_name"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "SHIFTGROUPDTL" Then
                ' Each call links one grp_id to one master_id for a given tag_type and
                ' applicable_month. Assigning several members to a group takes one call per pair.
                SQL = "sp_Add_grp_master_assign"
                InitializeCommand(strDbtype)
                AddParameter(":grp_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("grp_id"), ParameterDirection.Input)
                AddParameter(":master_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("master_id"), ParameterDirection.Input)
                AddParameter(":tag_type", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("tag_type"), ParameterDirection.Input)
                AddParameter(":applicable_month", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("applicable_month"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "EMP_Q" Then
                ' Each qualification row belongs to an employee_id and a class_id. marks_obtained
                ' is Int32, while grade_obtained and passing_year are text.
                SQL = "sp_Add_qualification"
                InitializeCommand(strDbtype)
                AddParameter(":employee_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("employee_id"), ParameterDirection.Input)
                AddParameter(":class_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("class_id"), ParameterDirection.Input)
                AddParameter(":college_name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("college_name"), ParameterDirection.Input)
                AddParameter(":marks_obtained", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("marks_obtained"), ParameterDirection.Input)
                AddParameter(":grade_obtained", OracleDbType.NVarchar2, 10, Master.Tables("Master_info").Rows(0)("grade_obtained"), ParameterDirection.Input)
                AddParameter(":passing_year", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("passing_year"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "EMP_E" Then
                ' In the experience branch, total_exp is Decimal with size 5, so fractional values
                ' such as 2.5 pass through, while annual_salary is Int32.
                SQL = "sp_Add_experience"
                InitializeCommand(strDbtype)
                AddParameter(":employee_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("employee_id"), ParameterDirection.Input)
                AddParameter(":previous_company", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("previous_company"), ParameterDirection.Input)
                AddParameter(":designation", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("designation"), ParameterDirection.Input)
                AddParameter(":total_exp", OracleDbType.Decimal, 5, Master.Tables("Master_info").Rows(0)("total_exp"), ParameterDirection.Input)
                AddParameter(":annual_salary", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("annual_salary"), ParameterDirection.Input)
                ' reason_resign here belongs to the previous company and uses the same width (100)
                ' as the employee branch's field of the same name.
                AddParameter(":reason_resign", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("reason_resign"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then

                ' A roster master row holds a name, a category and a shift group, a pattern_type,
                ' a date range, two weekly-off values as text, and on_days and days_status
                ' strings.
                SQL = "sp_Add_roster_master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":category_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("category_id"), ParameterDirection.Input)
                AddParameter(":shift_grp_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("shift_grp_id"), ParameterDirection.Input)
                AddParameter(":pattern_type", OracleDbType.NVarchar2, 40, Master.Tables("Master_info").Rows(0)("pattern_type"), ParameterDirection.Input)
                ' start_date and end_date are sent independently; no ordering between them is
                ' checked here.
                AddParameter(":start_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("start_date"), ParameterDirection.Input)
                AddParameter(":end_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("end_date"), ParameterDirection.Input)
                AddParameter(":first_weekly_off", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("first_weekly_off"), ParameterDirection.Input)
                AddParameter(":Second_weekly_off", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("Second_weekly_off"), ParameterDirection.Input)
                ' on_days (20 wide) and days_status (100 wide) are text, so any structure inside
                ' them is carried through unchanged.
                AddParameter(":on_days", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("on_days"), ParameterDirection.Input)
                AddParameter(":days_status", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("days_status"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "ROSTERDETAILS" Then

                ' Each roster detail call adds one entry for a shift, a roster and a single
                ' month_date.
                SQL = "sp_Add_roster_tra"
                InitializeCommand(strDbtype)
                AddParameter(":shift_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("shift_id"), ParameterDirection.Input)
                AddParameter(":roster_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("roster_id"), ParameterDirection.Input)
                AddParameter(":month_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("month_date"), ParameterDirection.Input)
                ' day_status is Int32 in this branch, but the WO_II branch binds a parameter of
                ' the same name as 20-wide text. The row's type must suit whichever branch is
                ' taken.
                AddParameter(":day_status", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("day_status"), ParameterDirection.Input)
                AddParameter(":work_status", OracleDbType.NVarchar2, 40, Master.Tables("Master_info").Rows(0)("work_status"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then

                ' A leave group row ties a leave_id to a group name. It holds a total allowance, a
                ' start month, carry-forward settings, a negative-balance flag, remarks and two
                ' colour values.
                SQL = "sp_Add_leavegroup_master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":leave_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("leave_id"), ParameterDirection.Input)
                AddParameter(":group_name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("group_name"), ParameterDirection.Input)
                AddParameter(":total_alwd", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("total_alwd"), ParameterDirection.Input)
                AddParameter(":start_month", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("start_month"), ParameterDirection.Input)
                ' carry_forward_alwd and negative_alwd are three-character text flags.
                ' max_carry_forward is an Int32 that is always sent, even when carrying forward is
                ' off.
                AddParameter(":carry_forward_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("carry_forward_alwd"), ParameterDirection.Input)
                AddParameter(":max_carry_forward", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("max_carry_forward"), ParameterDirection.Input)
                AddParameter(":negative_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("negative_alwd"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)

                ' leave_back_color and leave_fore_color are plain text with different widths (100
                ' and 200); their content is not interpreted here.
                AddParameter(":leave_back_color", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("leave_back_color"), ParameterDirection.Input)
                AddParameter(":leave_fore_color", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("leave_fore_color"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then

                ' The holiday master binds a parameter named :date for the holiday's Date and a
                ' 30-wide category text.
                SQL = "sp_Add_holiday_master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("date"), ParameterDirection.Input)
                AddParameter(":category", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("category"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "HOLIDAYGROUP" Then

                ' A holiday group row pairs a group id with one holiday_id, so a group with
                ' several holidays needs one call per holiday.
                SQL = "sp_Add_holidaygroup_master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":holiday_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("holiday_id"), ParameterDirection.Input)
                AddParameter(":group_name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("group_name"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "CATEGORY" Then

                ' A category row carries one rule (rule_id, disp_pos, applied, rule_name,
                ' time_value, deduct_value) along with its weekly-off days. Several rules for one
                ' category mean several calls.
                SQL = "sp_Add_category_master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":applicable_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("applicable_date"), ParameterDirection.Input)
                AddParameter(":rule_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("rule_id"), ParameterDirection.Input)
                AddParameter(":disp_pos", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("disp_pos"), ParameterDirection.Input)
                AddParameter(":applied", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("applied"), ParameterDirection.Input)
                AddParameter(":rule_name", OracleDbType.NVarchar2, 300, Master.Tables("Master_info").Rows(0)("rule_name"), ParameterDirection.Input)
                AddParameter(":time_value", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("time_value"), ParameterDirection.Input)
                ' deduct_value is text of up to 30 characters, while time_value is Int32.
                AddParameter(":deduct_value", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("deduct_value"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)

                ' first_weekly_off and second_weekly_off are 30 wide here, compared with 20 in the
                ' roster master branch.
                AddParameter(":first_weekly_off", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("first_weekly_off"), ParameterDirection.Input)
                AddParameter(":second_weekly_off", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("second_weekly_off"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "CATEGORY_TRA" Then

                ' CATEGORY_TRA binds exactly the same parameter list as CATEGORY and only names a
                ' different procedure, so the same row shape serves both tags.
                SQL = "sp_Add_category_master_tra"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":applicable_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("applicable_date"), ParameterDirection.Input)
                AddParameter(":rule_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("rule_id"), ParameterDirection.Input)
                AddParameter(":disp_pos", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("disp_pos"), ParameterDirection.Input)
                AddParameter(":applied", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("applied"), ParameterDirection.Input)
                AddParameter(":rule_name", OracleDbType.NVarchar2, 300, Master.Tables("Master_info").Rows(0)("rule_name"), ParameterDirection.Input)
                AddParameter(":time_value", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("time_value"), ParameterDirection.Input)
                AddParameter(":deduct_value", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("deduct_value"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)

                AddParameter(":first_weekly_off", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("first_weekly_off"), ParameterDirection.Input)
                AddParameter(":second_weekly_off", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("second_weekly_off"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "COMPMST" Then

                ' The company branch sends country, state and city as names (country_nm, state_nm,
                ' city_nm) rather than the ids that the branch and bank masters use.
                SQL = "sp_Add_company_Detail"
                InitializeCommand(strDbtype)

                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                ' code is limited to 15 characters, and company_nm to 50.
                AddParameter(":code", OracleDbType.NVarchar2, 15, Master.Tables("Master_info").Rows(0)("code"), ParameterDirection.Input)
                AddParameter(":company_nm", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("company_nm"), ParameterDirection.Input)
                AddParameter(":addressL1", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("addressL1"), ParameterDirection.Input)
                AddParameter(":addressL2", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("addressL2"), ParameterDirection.Input)
                AddParameter(":country_nm", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("country_nm"), ParameterDirection.Input)
                AddParameter(":state_nm", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("state_nm"), ParameterDirection.Input)
                AddParameter(":city_nm", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("city_nm"), ParameterDirection.Input)
                AddParameter(":pin_code", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("pin_code"), ParameterDirection.Input)
                AddParameter(":phone_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("phone_no"), ParameterDirection.Input)
                AddParameter(":email_id", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("email_id"), ParameterDirection.Input)
                AddParameter(":website", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("website"), ParameterDirection.Input)
                AddParameter(":tin_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("tin_no"), ParameterDirection.Input)
                AddParameter(":pan_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("pan_no"), ParameterDirection.Input)
                ' comp_tag is a three-character text value. user_id is an Int32 taken from the row
                ' rather than from any session state.
                AddParameter(":comp_tag", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("comp_tag"), ParameterDirection.Input)
                AddParameter(":user_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("user_id"), ParameterDirection.Input)

                ' The provident fund and ESIC blocks repeat the branch master's layout and widths
                ' exactly.
                AddParameter(":pf_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("pf_alwd"), ParameterDirection.Input)
                AddParameter(":pf_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("pf_no"), ParameterDirection.Input)
                AddParameter(":pf_startfrom", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("pf_startfrom"), ParameterDirection.Input)
                AddParameter(":pf_office", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("pf_office"), ParameterDirection.Input)

                AddParameter(":esic_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("esic_alwd"), ParameterDirection.Input)
                AddParameter(":esic_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("esic_no"), ParameterDirection.Input)
                AddParameter(":esic_startfrom", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("esic_startfrom"), ParameterDirection.Input)
                AddParameter(":esic_office", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("esic_office"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "WO_II" Then

                ' Each WO_II call adds one weekly-off entry for a category and an apply date.
                ' weekday_no is Int32, while weeklyoff_status and day_status are text.
                SQL = "sp_Add_secondweeklyoff_tra"
                InitializeCommand(strDbtype)
                AddParameter(":date_apply", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("date_apply"), ParameterDirection.Input)
                AddParameter(":category_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("category_id"), ParameterDirection.Input)
                AddParameter(":weeklyoff_status", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("weeklyoff_status"), ParameterDirection.Input)
                AddParameter(":day_status", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("day_status"), ParameterDirection.Input)
                AddParameter(":weekday_no", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("weekday_no"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then

                ' A leave entry carries the employee, the leave group, the leave type, a from and
                ' till Date, a status, the amount taken, approval fields, a reason, remarks and
                ' start and end times.
                SQL = "sp_Add_emp_leave_entry"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":employee_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("employee_id"), ParameterDirection.Input)
                AddParameter(":leave_group", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("leave_group"), ParameterDirection.Input)
                AddParameter(":leave_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("leave_id"), ParameterDirection.Input)

                AddParameter(":leave_from", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("leave_from"), ParameterDirection.Input)
                AddParameter(":leave_till", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("leave_till"), ParameterDirection.Input)
                AddParameter(":leave_status", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("leave_status"), ParameterDirection.Input)
                ' taken is Decimal, so a fractional amount such as 0.5 is sent as is. It is not
                ' derived here from leave_from and leave_till.
                AddParameter(":taken", OracleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0)("taken"), ParameterDirection.Input)
                ' is_approved is a three-character text flag, and approval_id is an Int32 taken
                ' from the row.
                AddParameter(":is_approved", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("is_approved"), ParameterDirection.Input)
                AddParameter(":approval_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("approval_id"), ParameterDirection.Input)
                AddParameter(":reason", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("reason"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)
                ' start_time and end_time are full Date values like the leave dates. Oracle DATE
                ' keeps the time of day, so both parts of the row's DateTime are sent.
                AddParameter(":start_time", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("start_time"), ParameterDirection.Input)
                AddParameter(":end_time", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("end_time"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "COMP_RULES" Then

                ' Each company rule call links one comp_id to one rule_id with its display
                ' position, an applied flag as Int32, and a 30-wide text value.
                SQL = "sp_Add_company_rules_tra"
                InitializeCommand(strDbtype)
                AddParameter(":comp_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("comp_id"), ParameterDirection.Input)
                AddParameter(":rule_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("rule_id"), ParameterDirection.Input)
                AddParameter(":disp_pos", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("disp_pos"), ParameterDirection.Input)
                AddParameter(":applied", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("applied"), ParameterDirection.Input)
                AddParameter(":value", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("value"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "SHIFT_SCHEDULE" Then

                ' The shift schedule binds only employee_id and roster_id, so the row needs just
                ' these two columns.
                SQL = "sp_Add_emp_shift_schedule"
                InitializeCommand(strDbtype)
                AddParameter(":employee_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("employee_id"), ParameterDirection.Input)
                AddParameter(":roster_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("roster_id"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "EMP_LEAVE" Then
                ' An employee leave balance row holds opening, balance and carry_forward as
                ' Decimals of size 12. Nothing here checks that balance is consistent with
                ' opening.
                SQL = "sp_Add_emp_leave"
                InitializeCommand(strDbtype)
                AddParameter(":employee_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("employee_id"), ParameterDirection.Input)
                AddParameter(":leave_group", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("leave_group"), ParameterDirection.Input)
                AddParameter(":leave_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("leave_id"), ParameterDirection.Input)
                AddParameter(":opening", OracleDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("opening"), ParameterDirection.Input)
                AddParameter(":balance", OracleDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("balance"), ParameterDirection.Input)
                AddParameter(":carry_forward", OracleDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("carry_forward"), ParameterDirection.Input)
                ' for_year is bound as a full Date, so the row must hold a DateTime rather than a
                ' bare year number.
                AddParameter(":for_year", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("for_year"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then

                ' The template master has a name, a from and to Date, remarks and
                ' template_details, which at 1000 characters is the second widest text parameter
                ' in the method.
                SQL = "sp_add_template_master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":from_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("from_date"), ParameterDirection.Input)
                AddParameter(":to_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("to_date"), ParameterDirection.Input)
                AddParameter(":template_details", OracleDbType.NVarchar2, 1000, Master.Tables("Master_info").Rows(0)("template_details"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper() = "SMSAPI" Then
                ' The SMS API row holds api and message, each 500 wide. Their content is sent
                ' unchanged and is not parsed here.
                SQL = "sp_Add_tbl_sms_api"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":short_name", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("short_name"), ParameterDirection.Input)
                AddParameter(":api", OracleDbType.NVarchar2, 500, Master.Tables("Master_info").Rows(0)("api"), ParameterDirection.Input)
                AddParameter(":message", OracleDbType.NVarchar2, 500, Master.Tables("Master_info").Rows(0)("message"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper() = "REPORTTEMPLATE" Then
                ' The report template is the only branch that binds all its text as Varchar2
                ' rather than NVarchar2. Its parameter names are capitalised, but the DataRow
                ' lookup still ignores case.
                SQL = "sp_Add_tbl_ReportTemplate"
                InitializeCommand(strDbtype)
                AddParameter(":template_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("template_id"), ParameterDirection.Input)
                AddParameter(":Name", OracleDbType.Varchar2, 100, Master.Tables("Master_info").Rows(0)("Name"), ParameterDirection.Input)
                AddParameter(":SortName", OracleDbType.Varchar2, 50, Master.Tables("Master_info").Rows(0)("SortName"), ParameterDirection.Input)
                AddParameter(":Report_type", OracleDbType.Varchar2, 50, Master.Tables("Master_info").Rows(0)("Report_type"), ParameterDirection.Input)
                AddParameter(":Remarks", OracleDbType.Varchar2, 200, Master.Tables("Master_info").Rows(0)("Remarks"), ParameterDirection.Input)
                AddParameter(":Header", OracleDbType.Varchar2, 100, Master.Tables("Master_info").Rows(0)("Header"), ParameterDirection.Input)
                AddParameter(":Subheader", OracleDbType.Varchar2, 200, Master.Tables("Master_info").Rows(0)("Subheader"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper() = "BANKMST" Then
                ' The bank master sends country, state and city as Int32 ids, like the branch
                ' master, together with bank and contact details.
                SQL = "sp_Add_Bank_Master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":bank_name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("bank_name"), ParameterDirection.Input)
                AddParameter(":disp_name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("disp_name"), ParameterDirection.Input)
                ' ifsc_code is 20 wide here, against 30 for the employee's code_ifsc.
                AddParameter(":ifsc_code", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("ifsc_code"), ParameterDirection.Input)
                AddParameter(":account_no", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("account_no"), ParameterDirection.Input)
                AddParameter(":bank_add", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("bank_add"), ParameterDirection.Input)
                AddParameter(":country_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("country_id"), ParameterDirection.Input)
                AddParameter(":state_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("state_id"), ParameterDirection.Input)
                AddParameter(":city_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("city_id"), ParameterDirection.Input)
                AddParameter(":pin_code", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("pin_code"), ParameterDirection.Input)
                AddParameter(":bank_phone_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("bank_phone_no"), ParameterDirection.Input)
                AddParameter(":bank_email", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("bank_email"), ParameterDirection.Input)
                AddParameter(":bank_website", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("bank_website"), ParameterDirection.Input)
                AddParameter(":contact_name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("contact_name"), ParameterDirection.Input)
                AddParameter(":contact_add", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("contact_add"), ParameterDirection.Input)
                AddParameter(":contact_mobile_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("contact_mobile_no"), ParameterDirection.Input)
                AddParameter(":contact_email", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("contact_email"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper() = "PAYGRPMST" Then
                ' Unlike the branches above, SQL here is a literal INSERT with :name placeholders
                ' rather than a procedure name. The AddParameter calls follow the placeholder
                ' order exactly, which matters under positional binding. cdate, mdate, cuser and
                ' muser come from the row like every other value; nothing here fills them in.
                SQL = "insert into paygroup_master(id,grp_name,app_date,alw_id,amount,remarks,is_active,cdate,mdate,cuser,muser) values (:id,:grp_name,:app_date,:alw_id,:amount,:remarks,:is_active,:cdate,:mdate,:cuser,:muser) "
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":grp_name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("grp_name"), ParameterDirection.Input)
                AddParameter(":app_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("app_date"), ParameterDirection.Input)
                AddParameter(":alw_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("alw_id"), ParameterDirection.Input)
                ' amount is bound as Int32 rather than Decimal, unlike the leave balances, so the
                ' row's value must fit a 32-bit whole number.
                AddParameter(":amount", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("amount"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)
                AddParameter(":is_active", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("is_active"), ParameterDirection.Input)
                AddParameter(":cdate", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("cdate"), ParameterDirection.Input)
                AddParameter(":mdate", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("mdate"), ParameterDirection.Input)
                AddParameter(":cuser", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("cuser"), ParameterDirection.Input)
                AddParameter(":muser", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("muser"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper() = "SLABMST" Then
                ' The slab master also uses a literal INSERT, with nine placeholders matched
                ' one-to-one and in order by the calls below.
                SQL = "insert into slab_master (id,name,max_amt,calc_mode,calc_type,ded_type,formula_txt,formula_id,remarks) values (:id,:name,:max_amt,:calc_mode,:calc_type,:ded_type,:formula_txt,:formula_id,:remarks) "
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":max_amt", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("max_amt"), ParameterDirection.Input)
                AddParameter(":calc_mode", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("calc_mode"), ParameterDirection.Input)
                AddParameter(":calc_type", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("calc_type"), ParameterDirection.Input)
                AddParameter(":ded_type", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("ded_type"), ParameterDirection.Input)
                AddParameter(":formula_txt", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("formula_txt"), ParameterDirection.Input)
                ' formula_id is bound as 100-wide text, not Int32, so the row may hold any string
                ' there.
                AddParameter(":formula_id", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("formula_id"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper() = "SLAB_FORMULA" Then
                ' Each call inserts one link row into mstFormula_tra. master_tag comes from the
                ' row and not from strMasterTag, even though the branch is selected by
                ' strMasterTag "SLAB_FORMULA".
                SQL = "insert into mstFormula_tra (master_id,alw_id,master_tag) values (:master_id,:alw_id,:master_tag)"
                InitializeCommand(strDbtype)
                AddParameter(":master_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("master_id"), ParameterDirection.Input)
                AddParameter(":alw_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("alw_id"), ParameterDirection.Input)
                AddParameter(":master_tag", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("master_tag"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper() = "SLABMST_TRA" Then
                ' Each call inserts one salary band for a master_id and a date_apply. min_salary,
                ' max_salary, per_amt and ded_amt are all Int32, and nothing here checks that
                ' min_salary does not exceed max_salary.
                SQL = "insert into slab_master_tra (master_id,date_apply,master_tag,min_salary,max_salary,per_amt,ded_amt) values (:master_id,:date_apply,:master_tag,:min_salary,:max_salary,:per_amt,:ded_amt)"
                InitializeCommand(strDbtype)
                AddParameter(":master_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("master_id"), ParameterDirection.Input)
                AddParameter(":date_apply", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("date_apply"), ParameterDirection.Input)
                AddParameter(":master_tag", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("master_tag"), ParameterDirection.Input)
                AddParameter(":min_salary", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("min_salary"), ParameterDirection.Input)
                AddParameter(":max_salary", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("max_salary"), ParameterDirection.Input)
                AddParameter(":per_amt", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("per_amt"), ParameterDirection.Input)
                AddParameter(":ded_amt", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("ded_amt"), ParameterDirection.Input)
            End If

        Catch ex As Exception
            ' Any exception is rethrown as a plain Exception that carries the caught message and
            ' the caught exception's own InnerException. Callers therefore always see type
            ' Exception, the original exception object is not attached, and its stack trace is not
            ' kept.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
