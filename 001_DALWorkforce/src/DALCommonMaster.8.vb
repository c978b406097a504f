' Prepares an Oracle update for one master record. The upper-cased strMasterTag picks a stored
' procedure name, or for slabs a literal UPDATE statement, and stores it in SQL. The method then
' calls InitializeCommand with the caller's database type and adds one input parameter for each
' column it reads from the first row of the "Master_info" table. SQL, strMasterTag and the command
' that AddParameter fills are shared members of the class, so the tag must be set before the call,
' and running the prepared command is left to whoever invokes this method, since nothing here
' executes it. Any failure on the way is rethrown as a plain Exception.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Data.OleDb
Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess.Types
Partial Public Class DalCommonMaster
    Inherits DALBase

#Region "Update Master"
    ''' <summary>
    ''' Every value comes from row 0 of "Master_info", so the caller must supply that table with at
    ''' least one row and a column for each name the chosen branch reads; extra rows and columns are
    ''' ignored. The branch is chosen by strMasterTag alone, not by anything in the DataSet. When
    ''' the tag matches no branch, or is ROSTERDETAILS, SQL keeps its previous value,
    ''' InitializeCommand is not called and no parameter is added, so the shared command stays as an
    ''' earlier call left it.
    ''' </summary>
    Private Sub UpdateMaster_Oracle(ByVal Master As DataSet, ByVal strDbtype As String)
        ' The single Try covers every lookup and binding step. A missing table, an empty row
        ' collection or an absent column all end in the one rethrow at the bottom.
        Try
            'update Employee
            If strMasterTag.ToUpper = "EMPMST" Then
                ' Tags are compared after ToUpper, so "EmpMst" or "empmst" also land here. Every
                ' branch follows the same order: assign SQL, call InitializeCommand, then add
                ' parameters. A new branch should keep that sequence so that parameters are only
                ' added after InitializeCommand has run.
                SQL = "sp_Update_Employee"
                ' strDbtype reaches only this call. The method itself does not vary by database
                ' type and binds OracleDbType values whichever string is passed.
                InitializeCommand(strDbtype)

                ' Each AddParameter call passes a name, an Oracle type, a size, the cell value and
                ' a direction, and every parameter in this method is an input. Values go out
                ' exactly as stored in the DataRow, so a DBNull cell is sent as a database NULL
                ' rather than replaced by a default. ODP.NET binds by position unless the command
                ' is set to bind by name, so the order of these calls is kept as written and
                ' should stay aligned with the procedure's parameter list.
                AddParameter(":employee_code", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("employee_code"), ParameterDirection.Input)
                AddParameter(":employee_fname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("employee_fname"), ParameterDirection.Input)
                AddParameter(":employee_lname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("employee_lname"), ParameterDirection.Input)
                AddParameter(":gender", OracleDbType.NVarchar2, 10, Master.Tables("Master_info").Rows(0).Item("gender"), ParameterDirection.Input)
                ' The identifiers from comp_id through category_id are bound as Int32. Each cell
                ' must therefore hold a whole number within the 32-bit range, or DBNull. The size
                ' argument of 32 accompanies every Int32 parameter in this method except
                ' numeric_width in the Branch branch.
                AddParameter(":comp_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("comp_id"), ParameterDirection.Input)
                AddParameter(":branch_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("branch_id"), ParameterDirection.Input)
                AddParameter(":department_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("department_id"), ParameterDirection.Input)
                AddParameter(":designation_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("designation_id"), ParameterDirection.Input)
                AddParameter(":grade_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("grade_id"), ParameterDirection.Input)
                AddParameter(":category_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("category_id"), ParameterDirection.Input)
                ' Six date fields follow, all OracleDbType.Date, which holds a calendar date
                ' together with a time of day to the second. Each cell should hold a DateTime or
                ' DBNull.
                AddParameter(":birth_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("birth_date"), ParameterDirection.Input)
                AddParameter(":join_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("join_date"), ParameterDirection.Input)
                AddParameter(":confirm_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("confirm_date"), ParameterDirection.Input)
                AddParameter(":resig_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("resig_date"), ParameterDirection.Input)
                AddParameter(":left_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("left_date"), ParameterDirection.Input)
                AddParameter(":retire_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("retire_date"), ParameterDirection.Input)
                AddParameter(":birth_Place", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("birth_Place"), ParameterDirection.Input)
                ' card_no is text, not a number, so leading zeros or letters in a card number are
                ' passed through unchanged.
                AddParameter(":card_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("card_no"), ParameterDirection.Input)
                ' EmployeeRFIDNumber and EmployeeDeviceGroup are sized 100, while the neighbouring
                ' text fields are sized 50. These lengths should follow the procedure's
                ' declarations whenever either side changes.
                AddParameter(":EmployeeRFIDNumber", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("EmployeeRFIDNumber"), ParameterDirection.Input)
                AddParameter(":employment_type", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("employment_type"), ParameterDirection.Input)
                AddParameter(":EmployeeDevicePassword", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("EmployeeDevicePassword"), ParameterDirection.Input)
                AddParameter(":EmployeeDeviceGroup", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("EmployeeDeviceGroup"), ParameterDirection.Input)

                ' The row must contain columns with exactly the names read below, including
                ' monther_fname and monther_lname. Column lookup on a DataRow ignores case but not
                ' spelling, and a missing name raises an ArgumentException that ends in the catch.
                AddParameter(":father_fname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("father_fname"), ParameterDirection.Input)
                AddParameter(":father_lname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("father_lname"), ParameterDirection.Input)
                AddParameter(":monther_fname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("monther_fname"), ParameterDirection.Input)
                AddParameter(":monther_lname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("monther_lname"), ParameterDirection.Input)

                ' Residential and permanent addresses use the same layout: two 100-character
                ' lines, then country, state and city as Int32 ids, then the pin code.
                AddParameter(":res_address1", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("res_address1"), ParameterDirection.Input)
                AddParameter(":res_address2", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("res_address2"), ParameterDirection.Input)
                AddParameter(":res_country_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("res_country_id"), ParameterDirection.Input)
                AddParameter(":res_state_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("res_state_id"), ParameterDirection.Input)
                AddParameter(":res_city_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("res_city_id"), ParameterDirection.Input)
                ' The two pin codes of this branch are the only Varchar2 parameters in the method.
                ' The Branch, Company and Bank branches send pin_code as NVarchar2.
                AddParameter(":res_pincode", OracleDbType.Varchar2, 20, Master.Tables("Master_info").Rows(0).Item("res_pincode"), ParameterDirection.Input)
                AddParameter(":per_address1", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("per_address1"), ParameterDirection.Input)
                AddParameter(":per_address2", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("per_address2"), ParameterDirection.Input)
                AddParameter(":per_country_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("per_country_id"), ParameterDirection.Input)
                AddParameter(":per_state_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("per_state_id"), ParameterDirection.Input)
                AddParameter(":per_city_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("per_city_id"), ParameterDirection.Input)
                AddParameter(":per_pincode", OracleDbType.Varchar2, 20, Master.Tables("Master_info").Rows(0).Item("per_pincode"), ParameterDirection.Input)

                ' Phone and mobile numbers are bound as text, so leading zeros and characters such
                ' as a plus sign reach the procedure unchanged.
                AddParameter(":res_phone_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("res_phone_no"), ParameterDirection.Input)
                AddParameter(":res_mobile_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("res_mobile_no"), ParameterDirection.Input)
                AddParameter(":email", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("email"), ParameterDirection.Input)
                ' bloodgroup is bound as Int32 even though it sits among text fields, so the row
                ' must hold a numeric id here, not a label.
                AddParameter(":bloodgroup", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("bloodgroup"), ParameterDirection.Input)
                AddParameter(":physical_status", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0).Item("physical_status"), ParameterDirection.Input)
                AddParameter(":extension_no", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("extension_no"), ParameterDirection.Input)
                AddParameter(":login_name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("login_name"), ParameterDirection.Input)
                AddParameter(":login_password", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("login_password"), ParameterDirection.Input)
                ' The group assignments from holiday_group through shift_roasterid are Int32 ids.
                ' The flags among them, ot_alwd and bonus_alwd, are three-character NVarchar2
                ' values, as are pf_alwd and esi_alwd further down, so the row holds them as text.
                AddParameter(":holiday_group", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("holiday_group"), ParameterDirection.Input)
                AddParameter(":leave_group", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("leave_group"), ParameterDirection.Input)
                AddParameter(":paygroup_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("paygroup_id"), ParameterDirection.Input)
                AddParameter(":shift_groupid", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("shift_groupid"), ParameterDirection.Input)
                AddParameter(":ot_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0).Item("ot_alwd"), ParameterDirection.Input)
                AddParameter(":ot_grp_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("ot_grp_id"), ParameterDirection.Input)
                AddParameter(":bonus_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0).Item("bonus_alwd"), ParameterDirection.Input)
                AddParameter(":bonus_grp_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("bonus_grp_id"), ParameterDirection.Input)
                AddParameter(":shift_roasterid", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("shift_roasterid"), ParameterDirection.Input)
                AddParameter(":marital_status", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0).Item("marital_status"), ParameterDirection.Input)
                ' nationality, religion and Social_Status are Int32 like bloodgroup above, so
                ' these cells hold numeric ids.
                AddParameter(":nationality", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("nationality"), ParameterDirection.Input)
                AddParameter(":religion", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("religion"), ParameterDirection.Input)
                AddParameter(":Social_Status", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("Social_Status"), ParameterDirection.Input)
                AddParameter(":machine_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("machine_no"), ParameterDirection.Input)
                ' The bank details here are four free-text fields stored with the employee. They
                ' are separate from the rows that the BANKMST branch updates.
                AddParameter(":bank_account", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("bank_account"), ParameterDirection.Input)
                AddParameter(":bank_name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("bank_name"), ParameterDirection.Input)
                AddParameter(":bank_branch_name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("bank_branch_name"), ParameterDirection.Input)
                AddParameter(":code_ifsc", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0).Item("code_ifsc"), ParameterDirection.Input)
                ' reason_resign has a 100-character limit, the same limit the EMP_E branch uses
                ' for its own reason_resign column.
                AddParameter(":reason_resign", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("reason_resign"), ParameterDirection.Input)
                AddParameter(":pf_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0).Item("pf_alwd"), ParameterDirection.Input)
                AddParameter(":pf_no", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0).Item("pf_no"), ParameterDirection.Input)
                AddParameter(":esi_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0).Item("esi_alwd"), ParameterDirection.Input)
                AddParameter(":esi_no", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0).Item("esi_no"), ParameterDirection.Input)
                ' Marriage_Date is another Date parameter, and a DBNull cell sends NULL for it.
                AddParameter(":Marriage_Date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("Marriage_Date"), ParameterDirection.Input)
                AddParameter(":Emergency_No", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("Emergency_No"), ParameterDirection.Input)

                AddParameter(":spouse_fname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("spouse_fname"), ParameterDirection.Input)
                AddParameter(":spouse_Lname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("spouse_Lname"), ParameterDirection.Input)

                ' Identity documents alternate a number and a date, numbers as NVarchar2 and dates
                ' as Date, from passport_no down to drive_badge_exp_date.
                AddParameter(":passport_no", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0).Item("passport_no"), ParameterDirection.Input)
                AddParameter(":passport_valid_dt", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("passport_valid_dt"), ParameterDirection.Input)
                AddParameter(":drive_licence_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("drive_licence_no"), ParameterDirection.Input)
                AddParameter(":drive_licence_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("drive_licence_date"), ParameterDirection.Input)
                AddParameter(":drive_badge_Number", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("drive_badge_Number"), ParameterDirection.Input)
                AddParameter(":drive_badge_exp_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("drive_badge_exp_date"), ParameterDirection.Input)
                AddParameter(":Election_card_number", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("Election_card_number"), ParameterDirection.Input)
                ' Emp_Height_cms is the only Decimal parameter in this branch, so a value such as
                ' 172.5 can be passed with its fraction.
                AddParameter(":Emp_Height_cms", OracleDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("Emp_Height_cms"), ParameterDirection.Input)
                AddParameter(":Emp_identy_mark", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("Emp_identy_mark"), ParameterDirection.Input)
                AddParameter(":Emp_DoctorName", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("Emp_DoctorName"), ParameterDirection.Input)
                AddParameter(":Emp_lwf_number", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0).Item("Emp_lwf_number"), ParameterDirection.Input)
                ' Total_child and Total_child_studying are Int32 counts, and nothing in this
                ' method compares one with the other.
                AddParameter(":Total_child", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("Total_child"), ParameterDirection.Input)
                AddParameter(":Total_child_studying", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("Total_child_studying"), ParameterDirection.Input)
                ' shift_id is read from the employee row as its own Int32 column, next to
                ' shift_groupid and shift_roasterid above.
                AddParameter(":shift_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("shift_id"), ParameterDirection.Input)
                ' dev_admin is text of length 10, while is_active on the next line is an Int32, so
                ' the two flags are supplied in different forms.
                AddParameter(":dev_admin", OracleDbType.NVarchar2, 10, Master.Tables("Master_info").Rows(0).Item("dev_admin"), ParameterDirection.Input)
                AddParameter(":is_active", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("is_active"), ParameterDirection.Input)
                ' allowed_location has the largest size in the method, 2000 characters, so it can
                ' carry a long list in one string. This method does not interpret that string's
                ' format.
                AddParameter(":allowed_location", OracleDbType.NVarchar2, 2000, Master.Tables("Master_info").Rows(0).Item("allowed_location"), ParameterDirection.Input)
                AddParameter(":mode_of_payment", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("mode_of_payment"), ParameterDirection.Input)
                ' autoshift_alwd is sized 5, wider than the 3 used by the other allowance flags.
                AddParameter(":autoshift_alwd", OracleDbType.NVarchar2, 5, Master.Tables("Master_info").Rows(0).Item("autoshift_alwd"), ParameterDirection.Input)
                ' employee_id is bound last, after all the data columns, whereas most other
                ' branches bind their key first. Under positional binding this last slot must
                ' match the procedure's last parameter.
                AddParameter(":employee_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"), ParameterDirection.Input)


            ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" Or strMasterTag.ToUpper = "BLOODGROUP" _
                Or strMasterTag.ToUpper = "RELIGION" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" _
                Or strMasterTag.ToUpper = "ROLE" Then
                ' Eleven tags share this one procedure and send only id, name, remarks and
                ' disp_name. The tag itself is not passed, so the procedure receives the same four
                ' values whichever lookup is being edited. For example, "Grade" upper-cases to
                ' "GRADE", matches the Or chain and arrives here. VB Or evaluates every comparison
                ' even after one matches, which only costs extra ToUpper calls because the
                ' comparisons have no side effects.
                SQL = "sp_Update_emp_common_master"
                InitializeCommand(strDbtype)
                ' id is bound first here, as in most of the branches that follow.
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("remarks"), ParameterDirection.Input)
                AddParameter(":disp_name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("disp_name"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "BRANCH" Then
                ' A branch update sends address, contact, numbering and statutory fields in one
                ' call. The row must therefore carry all twenty-six columns listed below, even
                ' when only one of them changed.
                SQL = "sp_Update_Branch"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                AddParameter(":addressL1", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("addressL1"), ParameterDirection.Input)
                AddParameter(":addressL2", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("addressL2"), ParameterDirection.Input)
                AddParameter(":country_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("country_id"), ParameterDirection.Input)
                AddParameter(":state_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("state_id"), ParameterDirection.Input)
                AddParameter(":city_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("city_id"), ParameterDirection.Input)
                AddParameter(":pin_code", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("pin_code"), ParameterDirection.Input)
                AddParameter(":branch_phoneno", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("branch_phoneno"), ParameterDirection.Input)
                AddParameter(":branch_mobileno", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("branch_mobileno"), ParameterDirection.Input)
                AddParameter(":branch_email", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("branch_email"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("remarks"), ParameterDirection.Input)

                ' These six values are passed through as given; this method computes no numbers
                ' from prefix, suffix, start_no, numeric_width or pad_char. auto_series is a
                ' three-character text flag.
                AddParameter(":auto_series", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0).Item("auto_series"), ParameterDirection.Input)
                AddParameter(":prefix", OracleDbType.NVarchar2, 10, Master.Tables("Master_info").Rows(0).Item("prefix"), ParameterDirection.Input)
                AddParameter(":suffix", OracleDbType.NVarchar2, 10, Master.Tables("Master_info").Rows(0).Item("suffix"), ParameterDirection.Input)
                AddParameter(":start_no", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("start_no"), ParameterDirection.Input)
                ' numeric_width is Int32 like start_no but is passed with a size of 16 instead of
                ' 32.
                AddParameter(":numeric_width", OracleDbType.Int32, 16, Master.Tables("Master_info").Rows(0).Item("numeric_width"), ParameterDirection.Input)
                ' pad_char is sized 1, a single character.
                AddParameter(":pad_char", OracleDbType.NVarchar2, 1, Master.Tables("Master_info").Rows(0).Item("pad_char"), ParameterDirection.Input)

                ' The same eight pf and esic fields appear, with identical types and sizes, in the
                ' COMPMST branch. Keep the two lists in step when one of them changes.
                AddParameter(":pf_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0).Item("pf_alwd"), ParameterDirection.Input)
                AddParameter(":pf_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("pf_no"), ParameterDirection.Input)
                AddParameter(":pf_startfrom", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("pf_startfrom"), ParameterDirection.Input)
                AddParameter(":pf_office", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("pf_office"), ParameterDirection.Input)
                AddParameter(":esic_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0).Item("esic_alwd"), ParameterDirection.Input)
                AddParameter(":esic_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("esic_no"), ParameterDirection.Input)
                AddParameter(":esic_startfrom", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("esic_startfrom"), ParameterDirection.Input)
                AddParameter(":esic_office", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("esic_office"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "COUNTRY" Or strMasterTag.ToUpper = "STATE" Or strMasterTag.ToUpper = "CITY" Then
                ' Country, state and city share one procedure with five values. Every row for
                ' these tags must therefore contain pin_code and std_code columns, even for
                ' COUNTRY. A DataTable built without them fails at Item, and the exception is
                ' rethrown.
                SQL = "sp_update_Country_State_City"
                InitializeCommand(strDbtype)
                AddParameter("id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                AddParameter("name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                AddParameter("remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("remarks"), ParameterDirection.Input)
                AddParameter("pin_code", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("pin_code"), ParameterDirection.Input)
                AddParameter("std_code", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("std_code"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                ' Start and end are Date values, while shift_minute, expected_minute and the
                ' break, half-day and grace figures are Int32. None is derived from another here;
                ' each goes out exactly as the row holds it, so the caller keeps them consistent.
                SQL = "sp_Update_Shift"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                AddParameter(":disp_name", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("disp_name"), ParameterDirection.Input)
                ' Times of day travel as OracleDbType.Date, so the cell needs a full DateTime, and
                ' its date part is sent along with the time.
                AddParameter(":shift_start", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("shift_start"), ParameterDirection.Input)
                AddParameter(":shift_end", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("shift_end"), ParameterDirection.Input)
                AddParameter(":shift_minute", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("shift_minute"), ParameterDirection.Input)
                AddParameter(":expected_minute", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("expected_minute"), ParameterDirection.Input)
                AddParameter(":totalbreak_no", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("totalbreak_no"), ParameterDirection.Input)
                AddParameter(":apply_month", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("apply_month"), ParameterDirection.Input)
                ' shift_status is a fixed Char of length 1, the only Char parameter in this
                ' method.
                AddParameter(":shift_status", OracleDbType.Char, 1, Master.Tables("Master_info").Rows(0).Item("shift_status"), ParameterDirection.Input)
                AddParameter(":halfday_end", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("halfday_end"), ParameterDirection.Input)
                AddParameter(":halfday_minwork", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("halfday_minwork"), ParameterDirection.Input)
                AddParameter(":grace_before", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("grace_before"), ParameterDirection.Input)
                AddParameter(":grace_after", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("grace_after"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "SHIFTBREAK" Then
                ' A shift break is addressed by shift_id and sno together, with sno bound last.
                ' Only row 0 is read, so updating several breaks means calling this method once
                ' per break with Master_info rebuilt each time.
                SQL = "sp_Update_shiftbreak_dtl "
                InitializeCommand(strDbtype)
                AddParameter(":shift_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("shift_id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                AddParameter(":start_time", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("start_time"), ParameterDirection.Input)
                AddParameter(":end_time", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("end_time"), ParameterDirection.Input)
                ' Total_minute is passed as given rather than computed from start_time and
                ' end_time.
                AddParameter(":Total_minute", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("Total_minute"), ParameterDirection.Input)
                AddParameter(":applicable_month", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("applicable_month"), ParameterDirection.Input)
                AddParameter(":sno", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("sno"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "SHIFTGROUP" Then
                ' A shift group carries only id, name and a display name capped at 20, the same
                ' cap the SHIFTMASTER branch uses for disp_name. The common master branch allows
                ' 100.
                SQL = "sp_Update_shift_Group "
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                AddParameter(":disp_name", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("disp_name"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "EMP_Q" Then
                ' Qualification rows are keyed by sno. marks_obtained is Int32, while
                ' grade_obtained and passing_year go as text.
                SQL = "sp_Update_Qualification"
                InitializeCommand(strDbtype)
                AddParameter(":sno", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("sno"), ParameterDirection.Input)
                AddParameter(":class_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("class_id"), ParameterDirection.Input)
                AddParameter(":college_name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("college_name"), ParameterDirection.Input)
                AddParameter(":marks_obtained", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("marks_obtained"), ParameterDirection.Input)
                AddParameter(":grade_obtained", OracleDbType.NVarchar2, 10, Master.Tables("Master_info").Rows(0).Item("grade_obtained"), ParameterDirection.Input)
                AddParameter(":passing_year", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("passing_year"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "EMP_E" Then
                ' Experience rows are keyed by sno. total_exp is Decimal with size 5, so a value
                ' such as 3.5 keeps its fraction. annual_salary is Int32, so it must lie within
                ' the 32-bit range, up to 2,147,483,647.
                SQL = "sp_Update_Experience"
                InitializeCommand(strDbtype)
                AddParameter(":sno", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("sno"), ParameterDirection.Input)
                AddParameter(":previous_company", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("previous_company"), ParameterDirection.Input)
                AddParameter(":designation", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("designation"), ParameterDirection.Input)
                ' Like Emp_Height_cms, this is one of the few Decimal parameters, and its size of
                ' 5 differs from the 10 used for leave counts below.
                AddParameter(":total_exp", OracleDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("total_exp"), ParameterDirection.Input)
                AddParameter(":annual_salary", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("annual_salary"), ParameterDirection.Input)
                AddParameter(":reason_resign", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("reason_resign"), ParameterDirection.Input)


            ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then
                ' A roster master row pairs category_id and shift_grp_id with pattern_type text, a
                ' start and end date, and on_days and days_status strings of 20 and 100
                ' characters. This method does not check the format of those strings.
                SQL = "sp_Update_roster_master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                AddParameter(":category_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("category_id"), ParameterDirection.Input)
                AddParameter(":shift_grp_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("shift_grp_id"), ParameterDirection.Input)
                AddParameter(":pattern_type", OracleDbType.NVarchar2, 40, Master.Tables("Master_info").Rows(0).Item("pattern_type"), ParameterDirection.Input)
                AddParameter(":start_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("start_date"), ParameterDirection.Input)
                AddParameter(":end_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("end_date"), ParameterDirection.Input)
                AddParameter(":on_days", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("on_days"), ParameterDirection.Input)
                AddParameter(":days_status", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("days_status"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "ROSTERDETAILS" Then
                'roster details need no update
            ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then
                ' A holiday entry binds a single Date under the parameter name :date, with a
                ' category text of up to 30 characters.
                SQL = "sp_Update_holiday_master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                AddParameter(":date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("date"), ParameterDirection.Input)
                AddParameter(":category", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0).Item("category"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("remarks"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "COMPMST" Then
                ' Company details carry country, state and city as names (country_nm, state_nm,
                ' city_nm), while Branch and Bank send numeric ids for the same fields. user_id
                ' comes from the same row as the company data.
                SQL = "sp_Update_company_Detail"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                AddParameter(":code", OracleDbType.NVarchar2, 15, Master.Tables("Master_info").Rows(0).Item("code"), ParameterDirection.Input)
                AddParameter(":company_nm", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("company_nm"), ParameterDirection.Input)
                AddParameter(":addressL1", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("addressL1"), ParameterDirection.Input)
                AddParameter(":addressL2", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("addressL2"), ParameterDirection.Input)
                AddParameter(":country_nm", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("country_nm"), ParameterDirection.Input)
                AddParameter(":state_nm", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("state_nm"), ParameterDirection.Input)
                AddParameter(":city_nm", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("city_nm"), ParameterDirection.Input)
                AddParameter(":pin_code", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("pin_code"), ParameterDirection.Input)
                AddParameter(":phone_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("phone_no"), ParameterDirection.Input)
                AddParameter(":email_id", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("email_id"), ParameterDirection.Input)
                AddParameter(":website", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("website"), ParameterDirection.Input)
                AddParameter(":tin_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("tin_no"), ParameterDirection.Input)
                AddParameter(":pan_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("pan_no"), ParameterDirection.Input)
                ' comp_tag is a three-character text value.
                AddParameter(":comp_tag", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0).Item("comp_tag"), ParameterDirection.Input)
                AddParameter(":user_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("user_id"), ParameterDirection.Input)

                ' These eight statutory fields match the Branch branch in name, type and size.
                AddParameter(":pf_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0).Item("pf_alwd"), ParameterDirection.Input)
                AddParameter(":pf_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("pf_no"), ParameterDirection.Input)
                AddParameter(":pf_startfrom", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("pf_startfrom"), ParameterDirection.Input)
                AddParameter(":pf_office", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("pf_office"), ParameterDirection.Input)
                AddParameter(":esic_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0).Item("esic_alwd"), ParameterDirection.Input)
                AddParameter(":esic_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("esic_no"), ParameterDirection.Input)
                AddParameter(":esic_startfrom", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("esic_startfrom"), ParameterDirection.Input)
                AddParameter(":esic_office", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("esic_office"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                ' A leave entry sends the period, leave_from and leave_till, together with the
                ' counts taken and pre_taken. Both counts are Decimal, so a value such as 2.5
                ' keeps its fraction. Neither count is computed from the dates here.
                SQL = "sp_Update_emp_leave_entry"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                AddParameter(":employee_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"), ParameterDirection.Input)
                AddParameter(":leave_group", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("leave_group"), ParameterDirection.Input)
                AddParameter(":leave_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("leave_id"), ParameterDirection.Input)
                AddParameter(":leave_from", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("leave_from"), ParameterDirection.Input)
                AddParameter(":leave_till", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("leave_till"), ParameterDirection.Input)
                AddParameter(":leave_status", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("leave_status"), ParameterDirection.Input)
                AddParameter(":taken", OracleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("taken"), ParameterDirection.Input)
                ' is_approved is three-character text and approval_id an Int32, both taken
                ' straight from the row.
                AddParameter(":is_approved", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0).Item("is_approved"), ParameterDirection.Input)
                AddParameter(":approval_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("approval_id"), ParameterDirection.Input)
                AddParameter(":reason", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("reason"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("remarks"), ParameterDirection.Input)
                AddParameter(":pre_taken", OracleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("pre_taken"), ParameterDirection.Input)
                ' start_time and end_time are Date values like leave_from and leave_till, so each
                ' carries both a date and a time.
                AddParameter(":start_time", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("start_time"), ParameterDirection.Input)
                AddParameter(":end_time", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("end_time"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "UPDATE_EMP_LEAVE" Then
                ' Only employee_id, leave_id and pre_taken are sent here. A caller that needs just
                ' these three values can use this tag without filling the fifteen LEAVE_ENTRY
                ' columns.
                SQL = "sp_update_emp_leave"
                InitializeCommand(strDbtype)
                AddParameter(":employee_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"), ParameterDirection.Input)
                AddParameter(":leave_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("leave_id"), ParameterDirection.Input)
                AddParameter(":pre_taken", OracleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("pre_taken"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "SHIFT_SCHEDULE_UPDATE" Then
                ' This tag reads the columns intShiftId, dt_start and dt_end, names that no other
                ' branch uses, so a DataTable prepared for SHIFTMASTER or ROSTERMASTER does not
                ' fit here. employee_id is bound last, as in EMPMST.
                SQL = "sp_update_emp_shift_schedule"
                InitializeCommand(strDbtype)

                AddParameter(":intShiftId", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("intShiftId"), ParameterDirection.Input)
                AddParameter(":dt_start", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("dt_start"), ParameterDirection.Input)
                AddParameter(":dt_end", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("dt_end"), ParameterDirection.Input)
                AddParameter(":roster_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("roster_id"), ParameterDirection.Input)
                AddParameter(":employee_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"), ParameterDirection.Input)


            ElseIf strMasterTag.ToUpper = "APP_RULES" Then
                ' An app configuration row sends disp_pos and applied as Int32, and both name and
                ' value as text up to 300 characters. A numeric setting therefore travels as a
                ' string in value, and it is not parsed here.
                SQL = "sp_Update_app_config"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                AddParameter(":disp_pos", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("disp_pos"), ParameterDirection.Input)
                AddParameter(":applied", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("applied"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 300, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                AddParameter(":value", OracleDbType.NVarchar2, 300, Master.Tables("Master_info").Rows(0).Item("value"), ParameterDirection.Input)


            ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                ' from_date and to_date are Date values. template_details, up to 1000 characters,
                ' is passed as a single string without any parsing.
                SQL = "sp_update_template_master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                AddParameter(":from_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("from_date"), ParameterDirection.Input)
                AddParameter(":to_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("to_date"), ParameterDirection.Input)
                AddParameter(":template_details", OracleDbType.NVarchar2, 1000, Master.Tables("Master_info").Rows(0).Item("template_details"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("remarks"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "TEMPLATE" Then
                ' The template configuration shares the 1000-character limit for mailheader, and
                ' its other named fields are capped at 40.
                SQL = "sp_update_tbl_TemplateConfig"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 40, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                AddParameter(":short_name", OracleDbType.NVarchar2, 40, Master.Tables("Master_info").Rows(0).Item("short_name"), ParameterDirection.Input)
                AddParameter(":Process_name", OracleDbType.NVarchar2, 40, Master.Tables("Master_info").Rows(0).Item("Process_name"), ParameterDirection.Input)
                AddParameter(":Template_tag", OracleDbType.NVarchar2, 40, Master.Tables("Master_info").Rows(0).Item("Template_tag"), ParameterDirection.Input)
                AddParameter(":Process_tag", OracleDbType.NVarchar2, 40, Master.Tables("Master_info").Rows(0).Item("Process_tag"), ParameterDirection.Input)
                AddParameter(":mailheader", OracleDbType.NVarchar2, 1000, Master.Tables("Master_info").Rows(0).Item("mailheader"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("remarks"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "EMAILCONFIQ" Then
                ' EMAILCONFIQ matches only that exact spelling after upper-casing. The mail
                ' settings send host and smtp_server as separate text fields, smtp_port as Int32
                ' and is_default as a three-character flag. The values are stored as given, and no
                ' mail connection is attempted here.
                SQL = "sp_update_emailsetup"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                AddParameter(":sender", OracleDbType.NVarchar2, 40, Master.Tables("Master_info").Rows(0).Item("sender"), ParameterDirection.Input)
                AddParameter(":mformat", OracleDbType.NVarchar2, 2, Master.Tables("Master_info").Rows(0).Item("mformat"), ParameterDirection.Input)
                AddParameter(":host", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("host"), ParameterDirection.Input)
                AddParameter(":username", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("username"), ParameterDirection.Input)
                AddParameter(":password", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("password"), ParameterDirection.Input)
                AddParameter(":fromAdress", OracleDbType.NVarchar2, 125, Master.Tables("Master_info").Rows(0).Item("fromAdress"), ParameterDirection.Input)
                AddParameter(":smtp_server", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("smtp_server"), ParameterDirection.Input)
                AddParameter(":smtp_port", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("smtp_port"), ParameterDirection.Input)
                AddParameter(":is_default", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0).Item("is_default"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                ' api and message are each up to 500 characters and are passed as whole strings.
                ' Nothing here fills placeholders in them or checks their format.
                SQL = "sp_update_tbl_sms_api"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                AddParameter(":short_name", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0).Item("short_name"), ParameterDirection.Input)
                AddParameter(":api", OracleDbType.NVarchar2, 500, Master.Tables("Master_info").Rows(0).Item("api"), ParameterDirection.Input)
                AddParameter(":message", OracleDbType.NVarchar2, 500, Master.Tables("Master_info").Rows(0).Item("message"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("remarks"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "REPORTTEMPLATE" Then
                ' Report templates are keyed by template_id instead of id, and their columns are
                ' read under capitalised names such as Name, SortName and Report_type.
                SQL = "sp_update_tbl_ReportTemplate"
                InitializeCommand(strDbtype)
                AddParameter(":template_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("template_id"), ParameterDirection.Input)
                ' The parameter is :name but the column read is Name. DataRow column lookup
                ' ignores case, so a column called name also works. SortName must still be spelled
                ' that way, in any casing.
                AddParameter(":name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("Name"), ParameterDirection.Input)
                AddParameter(":sortname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("SortName"), ParameterDirection.Input)
                AddParameter(":report_type", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("Report_type"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("Remarks"), ParameterDirection.Input)
                AddParameter(":header", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("Header"), ParameterDirection.Input)
                AddParameter(":subheader", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("Subheader"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "BANKMST" Then
                ' A bank master update sends eighteen values: name and account details, an address
                ' with numeric country, state and city ids, the bank's own phone, email and
                ' website, and a separate contact person.
                SQL = "sp_Update_Bank_Master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                AddParameter(":bank_name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("bank_name"), ParameterDirection.Input)
                AddParameter(":disp_name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("disp_name"), ParameterDirection.Input)
                AddParameter(":ifsc_code", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("ifsc_code"), ParameterDirection.Input)
                AddParameter(":account_no", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("account_no"), ParameterDirection.Input)

                ' bank_add is a single 200-character address field, whereas Branch uses two
                ' address lines.
                AddParameter(":bank_add", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("bank_add"), ParameterDirection.Input)
                AddParameter(":country_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("country_id"), ParameterDirection.Input)
                AddParameter(":state_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("state_id"), ParameterDirection.Input)
                AddParameter(":city_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("city_id"), ParameterDirection.Input)
                AddParameter(":pin_code", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("pin_code"), ParameterDirection.Input)
                AddParameter(":bank_phone_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("bank_phone_no"), ParameterDirection.Input)
                AddParameter(":bank_email", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("bank_email"), ParameterDirection.Input)
                AddParameter(":bank_website", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("bank_website"), ParameterDirection.Input)
                AddParameter(":contact_name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("contact_name"), ParameterDirection.Input)
                AddParameter(":contact_add", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("contact_add"), ParameterDirection.Input)
                AddParameter(":contact_mobile_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("contact_mobile_no"), ParameterDirection.Input)
                AddParameter(":contact_email", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("contact_email"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("remarks"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "SLABMST" Then
                ' Unlike every other branch, SQL here is a literal UPDATE statement on slab_master
                ' rather than a procedure name, and each placeholder in the text has an
                ' AddParameter below with the same name. The WHERE clause matches on id, so a
                ' value that matches no row changes nothing and raises no error.
                SQL = "update slab_master set name=:name,max_amt=:max_amt,calc_mode=:calc_mode,calc_type=:calc_type,ded_type=:ded_type,formula_txt=:formula_txt,formula_id=:formula_id,remarks=:remarks where id=:id "
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                ' max_amt is Int32, so this parameter type cannot represent an amount with a
                ' fraction or one above 2,147,483,647.
                AddParameter(":max_amt", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("max_amt"), ParameterDirection.Input)
                AddParameter(":calc_mode", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0).Item("calc_mode"), ParameterDirection.Input)
                AddParameter(":calc_type", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0).Item("calc_type"), ParameterDirection.Input)
                AddParameter(":ded_type", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0).Item("ded_type"), ParameterDirection.Input)
                AddParameter(":formula_txt", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("formula_txt"), ParameterDirection.Input)
                ' formula_id is text of up to 100 characters, not a numeric id, while formula_txt
                ' takes up to 200.
                AddParameter(":formula_id", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("formula_id"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("remarks"), ParameterDirection.Input)

            End If
        Catch ex As Exception
            ' Any failure leaves as a new Exception that keeps the original message and uses the
            ' original's own InnerException as its inner exception. The original exception object
            ' is not attached, so callers catching a specific type such as ArgumentException or
            ' IndexOutOfRangeException will not see that type from this method.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region
End Class
