' Imports an Excel-sourced employee table into the workforce Access database and reads device and
' device-backup data for the device screens. The import runs every step inside one OleDb
' transaction. It first moves rows that clash with existing employees into a scratch table. It
' then inserts the remaining rows and fills default values into empty columns across the whole
' employees table. It commits and returns the clashing rows so the caller can report them. The two
' read functions build Access SQL and pad numeric codes with zeros so that text sorting follows
' numeric order. Each one fills its result through AccessDataAdapter after InitializeDataAdapter
' is called with the command.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Oracle.DataAccess.Client
Partial Module DalModuleFunction

    ''' <summary>
    ''' Returns a DataSet whose "Master_info" table lists the import rows skipped because their card
    ''' number or employee code already exists. On any error the work is rolled back and the DataSet
    ''' comes back empty, unless the failure happened after the fill. strDbType is not read; the
    ''' code is Access-only.
    ''' </summary>
    Function SP_ImpDevEmployee(ByVal connectionString As String, ByVal strTableName As String, Optional strDbType As String = "ACCESS") As DataSet
        ' Starts as Nothing so the Catch block can tell whether a transaction was begun before
        ' rolling back.
        Dim tran As OleDbTransaction = Nothing
        Dim ds As New DataSet
        Dim objOleDbConnection As New OleDbConnection(connectionString)
        ' The Using block disposes the connection even though the Catch swallows the exception.
        Using objOleDbConnection

            Dim objOleDbCommand As New OleDbCommand
            objOleDbCommand.Connection = objOleDbConnection
            Try
                objOleDbConnection.Open()

                ' Every statement below runs in this one transaction. OleDb refuses to execute a
                ' command on a connection with a pending transaction unless the command's
                ' Transaction property is set, so it is assigned straight away.
                tran = objOleDbConnection.BeginTransaction
                objOleDbCommand.Connection = objOleDbConnection
                objOleDbCommand.Transaction = tran
                Dim strtbl As String

                ' The scratch table collects the import rows rejected as duplicates. Its contents
                ' become the method's result before it is dropped.
                strtbl = Create_RandomTableName()

                ' SELECT INTO creates its target table and fails if the table already exists, so
                ' any table left under the same name is removed first.
                If TableExist(strtbl, objOleDbConnection) = True Then
                    objOleDbCommand.CommandText = "DROP TABLE " & strtbl & ""
                    objOleDbCommand.ExecuteNonQuery()
                End If

                ' The first duplicate check is by card number, with both sides trimmed so stray
                ' spaces don't hide a match. SELECT INTO copies the import table's column layout
                ' into the scratch table.
                objOleDbCommand.CommandText = "select * into " & strtbl & " from " & strTableName & " where trim(card_No) in (select trim(card_no) from employees) "
                objOleDbCommand.ExecuteNonQuery()

                ' Removing the rows just saved keeps them out of the insert into employees below,
                ' and also out of the second check.
                objOleDbCommand.CommandText = "delete from " & strTableName & " where trim(card_No) in (select trim(card_no) from employees) "
                objOleDbCommand.ExecuteNonQuery()

                ' The second check is by employee code. It appends with INSERT INTO because the
                ' scratch table now exists. Rows already moved by card number were deleted, so no
                ' row is saved twice.
                objOleDbCommand.CommandText = "insert into " & strtbl & " select * from " & strTableName & " where trim(Emp_Code) in (select trim(employee_code) from employees)"

                objOleDbCommand.ExecuteNonQuery()

                objOleDbCommand.CommandText = "delete from " & strTableName & "  where trim(Emp_Code) in (select trim(employee_code) from employees) "
                objOleDbCommand.ExecuteNonQuery()

                ' Each new employee_id is the current maximum id plus one more than the number of
                ' import rows with a smaller numeric card number. The isnull branch never applies
                ' because count() does not return null. For example, with a maximum of 10 and
                ' cards 5, 7 and 9, the ids are 11, 12 and 13. Two rows with the same card number
                ' get the same id. clng requires every remaining card number to be numeric. New
                ' rows get gender 'Male' and paygroup 1.
                objOleDbCommand.CommandText = "insert into employees(employee_id,employee_code,employee_fname,employee_lname,card_no,gender,paygroup_id) " & _
                                              "select  ( " & _
                                                "(select iif(isnull(max(employee_id)),0,max(employee_id)) from employees) +  " & _
                                                "(select   iif(isnull(count(card_no)),0,count(card_no)+1)  from  " & strTableName & " where clng(card_no)<clng(a.card_no)))  as emp_id, " & _
                                                "trim(a.Emp_Code),trim(a.Fst_Nm),trim(a.Lst_Nm),trim(Card_No),'Male',1 as paygroup_id  from " & strTableName & " a "
                objOleDbCommand.ExecuteNonQuery()

                ' From here on, the UPDATEs have no filter on the new rows. They fill defaults
                ' into empty columns of every employee, including ones that existed before the
                ' import. A blank first name falls back to the card number.
                objOleDbCommand.CommandText = "UPDATE employees SET employee_fname = card_no where employee_fname IS NULL or len(trim(employee_fname)) <= 0  "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET employee_lname = '' where employee_lname IS NULL or len(trim(employee_lname)) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                ' Besides empty values, any gender outside the two accepted words is reset to
                ' 'Male'.
                objOleDbCommand.CommandText = "UPDATE employees SET gender = 'Male' where gender IS NULL or len(gender) <= 0 or trim(gender) not in ('Male','Female')  "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "select iif(isnull(max(id)),0,max(id)) from company_detail"
                ' ExecuteScalar returns DBNull when the looked-up table is empty, so these lookups
                ' use iif to return 0 instead, as the holiday group lookup further down does.
                Dim comp_id As Integer = objOleDbCommand.ExecuteScalar
                ' The highest id in each master table is used as the default reference for that
                ' column. len(...) <= 0 also catches stored empty values as well as nulls.
                objOleDbCommand.CommandText = "UPDATE employees SET comp_id = " & comp_id.ToString & " where comp_id IS NULL or len(comp_id) <= 0  "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "select iif(isnull(max(id)),0,max(id)) from branch_master"
                ' All lookup ids are read before the UPDATEs that use them. The lookups only read
                ' master tables, so their results don't depend on the employee updates.
                Dim branch_id As Integer = objOleDbCommand.ExecuteScalar
                objOleDbCommand.CommandText = "select iif(isnull(max(id)),0,max(id)) from emp_common_master where cstr(tag_type)='DEPARTMENT'"
                Dim dept_id As Integer = objOleDbCommand.ExecuteScalar
                objOleDbCommand.CommandText = "select iif(isnull(max(id)),0,max(id))  from emp_common_master where tag_type='DESIGNATION'"
                Dim dsgn_id As Integer = objOleDbCommand.ExecuteScalar
                objOleDbCommand.CommandText = "select iif(isnull(max(id)),0,max(id)) from emp_common_master where tag_type='GRADE'"
                Dim grade_id As Integer = objOleDbCommand.ExecuteScalar
                objOleDbCommand.CommandText = "select iif(isnull(max(id)),0,max(id)) from category_master_tra"
                Dim cat_id As Integer = objOleDbCommand.ExecuteScalar
                objOleDbCommand.CommandText = "select iif(isnull(max(id)),0,max(id)) from emp_common_master where tag_type='BLOODGROUP'"
                Dim bldgrp_id As Integer = objOleDbCommand.ExecuteScalar
                objOleDbCommand.CommandText = "UPDATE employees SET branch_id = " & branch_id.ToString & " where branch_id IS NULL or len(branch_id) <= 0  "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET department_id = " & dept_id.ToString & "  where department_id IS NULL or len(department_id) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET designation_id = " & dsgn_id.ToString & "  where designation_id IS NULL or len(designation_id) <= 0  "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET grade_id = " & grade_id.ToString & " where grade_id IS NULL or len(grade_id) <= 0  "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET category_id = " & cat_id.ToString & "  where category_id IS NULL or len(category_id) <= 0  "
                objOleDbCommand.ExecuteNonQuery()
                ' Missing dates get the fixed date from cdate. With day and month both 01, the
                ' string parses the same under day-first and month-first locales. Afterwards none
                ' of these date columns is null.
                objOleDbCommand.CommandText = "UPDATE employees SET birth_date=cdate('01/01/1900') where birth_date IS NULL or len(birth_date) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET join_date=cdate('01/01/1900') where join_date IS NULL or len(join_date) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET confirm_date=cdate('01/01/1900') where confirm_date IS NULL or len(confirm_date) <= 0"
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET resig_date=cdate('01/01/1900') where resig_date IS NULL or len(resig_date) <= 0  "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET left_date=cdate('01/01/1900') where left_date IS NULL or len(left_date) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET retire_date=cdate('01/01/1900') where retire_date IS NULL or len(retire_date) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET birth_Place = '' where birth_Place IS NULL or len(birth_Place) <= 0  "
                objOleDbCommand.ExecuteNonQuery()
                ' A missing card number is filled from the employee code. This runs after the
                ' insert, so it only touches rows that were already empty.
                objOleDbCommand.CommandText = "UPDATE employees SET card_no = employee_code where card_no IS NULL or len(card_no) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET EmployeeRFIDNumber = '' where EmployeeRFIDNumber IS NULL or len(trim(EmployeeRFIDNumber)) <= 0  "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET employment_type = 'Permanent' where employment_type IS NULL or len(trim(employment_type)) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET EmployeeDevicePassword = '' where EmployeeDevicePassword IS NULL or len(trim(EmployeeDevicePassword)) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET EmployeeDeviceGroup = '' where EmployeeDeviceGroup IS NULL or len(trim(EmployeeDeviceGroup)) <= 0  "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET father_fname = '' where father_fname IS NULL or len(trim(father_fname)) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET monther_fname = '' where monther_fname IS NULL or len(trim(monther_fname)) <= 0  "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET monther_lname = '' where monther_lname IS NULL or len(trim(monther_lname)) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET res_address1 = '' where res_address1 IS NULL or len(trim(res_address1)) <= 0  "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET res_address2 = '' where res_address2 IS NULL or len(trim(res_address2)) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                ' Missing country, state and city ids are set to -1 rather than looked up. The
                ' address text fields get an empty string instead.
                objOleDbCommand.CommandText = "UPDATE employees SET res_country_id = -1 where res_country_id IS NULL or len(trim(res_country_id)) <= 0"
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET res_state_id = -1 where res_state_id IS NULL or len(trim(res_state_id)) <= 0"
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET res_city_id = -1 where res_city_id IS NULL or len(trim(res_city_id)) <= 0"
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET per_country_id = -1 where per_country_id IS NULL or len(trim(per_country_id)) <= 0"
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET per_state_id = -1 where per_state_id IS NULL or len(trim(per_state_id)) <= 0"
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET per_city_id = -1 where per_city_id IS NULL or len(trim(per_city_id)) <= 0"
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET res_pincode = '' where res_pincode IS NULL or len(trim(res_pincode)) <= 0  "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET per_address1 = '' where per_address1 IS NULL or len(trim(per_address1)) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET per_address2 = '' where per_address2 IS NULL or len(trim(per_address2)) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET per_pincode = '' where per_pincode IS NULL or len(trim(per_pincode)) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET res_phone_no = '' where res_phone_no IS NULL or len(trim(res_phone_no)) <= 0  "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET res_mobile_no = '' where res_mobile_no IS NULL or len(trim(res_mobile_no)) <= 0  "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET email = '' where email IS NULL or len(email) <= 0  "
                objOleDbCommand.ExecuteNonQuery()

                objOleDbCommand.CommandText = "UPDATE employees SET bloodgroup = " & bldgrp_id.ToString & " where bloodgroup IS NULL or len(bloodgroup) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET physical_status = 'Good' where physical_status IS NULL or len(trim(physical_status)) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET extension_no = '' where extension_no IS NULL or len(trim(extension_no)) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                ' Missing login names and passwords both fall back to the employee code.
                objOleDbCommand.CommandText = "UPDATE employees SET login_name = employee_code where login_name IS NULL or len(trim(login_name)) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "UPDATE employees SET login_password = employee_code where login_password IS NULL or len(trim(login_password)) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                ' This lookup tests count(*) instead of isnull(max) but has the same effect: 0
                ' when holidaygroup_master has no rows.
                objOleDbCommand.CommandText = "select iif(count(*)>0,max(holiday_id),0) from holidaygroup_master"
                Dim hd_id As Integer = objOleDbCommand.ExecuteScalar
                objOleDbCommand.CommandText = "UPDATE employees SET holiday_group =" & hd_id.ToString & " where holiday_group IS NULL or len(holiday_group) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "select iif(isnull(max(id)),0,max(id)) from leavegroup_master"
                Dim lv_id As Integer = objOleDbCommand.ExecuteScalar
                objOleDbCommand.CommandText = "UPDATE employees SET leave_group = " & lv_id.ToString & " where leave_group IS NULL or len(leave_group) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                ' The shift group default takes the smallest grp_id, unlike the other lookups,
                ' which take the largest id.
                objOleDbCommand.CommandText = "select iif(isnull(min(grp_id)),0,min(grp_id)) from grp_master_assign"
                Dim shft_id As Integer = objOleDbCommand.ExecuteScalar
                objOleDbCommand.CommandText = "UPDATE employees SET shift_groupid = " & shft_id.ToString & " where shift_groupid IS NULL or len(shift_groupid) <= 0  "
                objOleDbCommand.ExecuteNonQuery()

                ' Rows inserted above already carry paygroup 1, so this only reaches older rows
                ' whose paygroup is empty.
                objOleDbCommand.CommandText = " UPDATE employees SET paygroup_id = 0 where paygroup_id IS NULL or len(paygroup_id) <= 0  "
                objOleDbCommand.ExecuteNonQuery()

                objOleDbCommand.CommandText = "UPDATE employees SET ot_alwd = 'No' where ot_alwd IS NULL or len(trim(ot_alwd)) <= 0 "
                objOleDbCommand.ExecuteNonQuery()

                objOleDbCommand.CommandText = "UPDATE employees SET ot_grp_id = 0 where ot_grp_id IS NULL or len(ot_grp_id) <= 0  "
                objOleDbCommand.ExecuteNonQuery()

                objOleDbCommand.CommandText = "UPDATE employees SET bonus_alwd = '' where bonus_alwd IS NULL or len(trim(bonus_alwd)) <= 0 "
                objOleDbCommand.ExecuteNonQuery()

                objOleDbCommand.CommandText = "UPDATE employees SET bonus_grp_id = 0 where bonus_grp_id IS NULL or len(bonus_grp_id) <= 0 "
                objOleDbCommand.ExecuteNonQuery()

                objOleDbCommand.CommandText = "UPDATE employees SET marital_status = 'Unmarried' where marital_status IS NULL or len(trim(marital_status)) <= 0  "
                objOleDbCommand.ExecuteNonQuery()

                objOleDbCommand.CommandText = "select iif(isnull(max(id)),0,max(id)) from emp_common_master where tag_type='NATIONALITY'"
                Dim nat_id As Integer = objOleDbCommand.ExecuteScalar
                objOleDbCommand.CommandText = "UPDATE employees SET nationality = " & nat_id.ToString & " where nationality IS NULL or len(nationality) <= 0 "
                objOleDbCommand.ExecuteNonQuery()

                objOleDbCommand.CommandText = "select iif(isnull(max(id)),0,max(id)) from emp_common_master where tag_type='RELIGION'"
                Dim rel_id As Integer = objOleDbCommand.ExecuteScalar()
                objOleDbCommand.CommandText = "select iif(isnull(max(id)),0,max(id)) from emp_common_master where tag_type='SOCIALSTATUS'"
                Dim soc_id As Integer = objOleDbCommand.ExecuteScalar()
                ' max() over an empty Device_info gives DBNull. Convert.ToString turns that into
                ' an empty string, so machine_no is then filled with "".
                objOleDbCommand.CommandText = "select max(Dev_Code) from Device_info"
                Dim dev_id As String = Convert.ToString(objOleDbCommand.ExecuteScalar())
                objOleDbCommand.CommandText = "Update employees SET religion = " & rel_id.ToString & " where religion IS NULL or len(religion) <= 0 "
                objOleDbCommand.ExecuteNonQuery()

                objOleDbCommand.CommandText = "Update employees SET Social_Status =" & soc_id.ToString & " where Social_Status IS NULL or len(Social_Status) <= 0 "
                objOleDbCommand.ExecuteNonQuery()


                ' The device code goes in as a positional OleDb parameter. OleDb matches the ? by
                ' position and ignores the parameter's name.
                objOleDbCommand.CommandText = "Update employees SET machine_no =? where machine_no IS NULL or len(machine_no) <= 0  "
                objOleDbCommand.Parameters.AddWithValue("@machine_no", dev_id.Trim)
                objOleDbCommand.ExecuteNonQuery()
                ' Clearing matters because the command object is reused. Later statements have no
                ' placeholder and must not carry this value.
                objOleDbCommand.Parameters.Clear()


                objOleDbCommand.CommandText = "Update employees SET bank_account = '' where bank_account IS NULL or len(trim(bank_account)) <= 0  "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "Update employees SET bank_name = '' where bank_name IS NULL or len(trim(bank_name)) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "Update employees SET bank_branch_name = '' where bank_branch_name IS NULL or len(trim(bank_branch_name)) <= 0  "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "Update employees SET code_ifsc = '' where code_ifsc IS NULL or len(trim(code_ifsc)) <= 0  "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "Update employees SET reason_resign = '' where reason_resign IS NULL or len(trim(reason_resign)) <= 0  "
                objOleDbCommand.ExecuteNonQuery()


                objOleDbCommand.CommandText = "Update employees SET pf_alwd = '' where pf_alwd IS NULL or len(trim(pf_alwd)) <= 0  "
                objOleDbCommand.ExecuteNonQuery()

                objOleDbCommand.CommandText = "Update employees SET pf_no = '' where pf_no IS NULL or len(trim(pf_no)) <= 0 "
                objOleDbCommand.ExecuteNonQuery()

                objOleDbCommand.CommandText = "Update employees SET esi_alwd = '' where esi_alwd IS NULL or len(trim(esi_alwd)) <= 0  "
                objOleDbCommand.ExecuteNonQuery()

                objOleDbCommand.CommandText = "Update employees SET esi_no = '' where esi_no IS NULL or len(trim(esi_no)) <= 0  "
                objOleDbCommand.ExecuteNonQuery()


                ' Marriage, passport, licence and badge dates get the same placeholder date as the
                ' other date columns, so no employee date column is left null.
                objOleDbCommand.CommandText = "Update employees SET Marriage_Date = cdate('01/01/1900') where Marriage_Date IS NULL or len(Marriage_Date) <= 0 "


                objOleDbCommand.ExecuteNonQuery()

                objOleDbCommand.CommandText = "Update employees SET Emergency_No = '' where Emergency_No IS NULL or len(trim(Emergency_No)) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "Update employees SET spouse_fname = '' where spouse_fname IS NULL or len(trim(spouse_fname)) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "Update employees SET spouse_Lname = '' where spouse_Lname IS NULL or len(trim(spouse_Lname)) <= 0  "
                objOleDbCommand.ExecuteNonQuery()


                objOleDbCommand.CommandText = "Update employees SET passport_no = '' where passport_no IS NULL or len(trim(passport_no)) <= 0  "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "Update employees SET passport_valid_dt = cdate('01/01/1900') where passport_valid_dt IS NULL or len(passport_valid_dt) <= 0  "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "Update employees SET drive_licence_no = '' where drive_licence_no IS NULL or len(drive_licence_no) <= 0 "
                objOleDbCommand.ExecuteNonQuery()

                objOleDbCommand.CommandText = "Update employees SET drive_licence_date = cdate('01/01/1900') where  drive_licence_date IS NULL or len(drive_licence_date) <= 0  "
                objOleDbCommand.ExecuteNonQuery()

                objOleDbCommand.CommandText = "Update employees SET drive_badge_Number = '' where drive_badge_Number IS NULL or len(drive_badge_Number) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "Update employees SET drive_badge_exp_date = cdate('01/01/1900') where drive_badge_exp_date IS NULL or len(drive_badge_exp_date) <= 0 "
                objOleDbCommand.ExecuteNonQuery()

                objOleDbCommand.CommandText = "Update employees SET Election_card_number = '' where Election_card_number IS NULL or len(Election_card_number) <= 0  "
                objOleDbCommand.ExecuteNonQuery()

                ' Numeric columns such as height and child counts default to 0, and free-text
                ' columns default to an empty string.
                objOleDbCommand.CommandText = "Update employees SET Emp_Height_cms = 0 where Emp_Height_cms IS NULL or len(Emp_Height_cms) <= 0  "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "Update employees SET Emp_identy_mark = '' where Emp_identy_mark IS NULL or len(Emp_identy_mark) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "Update employees SET Emp_DoctorName = '' where Emp_DoctorName IS NULL or len(Emp_DoctorName) <= 0 "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "Update employees SET Emp_lwf_number = '' where Emp_lwf_number IS NULL or len(Emp_lwf_number) <= 0 "
                objOleDbCommand.ExecuteNonQuery()


                objOleDbCommand.CommandText = "Update employees SET Total_child = 0 where Total_child IS NULL or len(Total_child) <= 0  "
                objOleDbCommand.ExecuteNonQuery()
                objOleDbCommand.CommandText = "Update employees SET Total_child_studying = 0 where Total_child_studying IS NULL or len(Total_child_studying) <= 0  "
                objOleDbCommand.ExecuteNonQuery()

                ' Every employee without a device role is set to the 'USER' role. Employees with
                ' 'admin' are the ones sp_GetEmployee4Restore lists for "deleteadmin".
                objOleDbCommand.CommandText = "Update employees SET dev_admin = 'USER' where dev_admin IS NULL or len(dev_admin) <= 0 "
                objOleDbCommand.ExecuteNonQuery()

                objOleDbCommand.CommandText = "Update employees SET shift_id = 1 where shift_id IS NULL or len(shift_id) <= 0  "
                objOleDbCommand.ExecuteNonQuery()

                '--------------------------Insert Employee Image From Excel To Database
                objOleDbCommand.CommandText = "insert into tbl_image select a.employee_id as emp_id,b.Emp_Img as img_data,'Employee_Photo' as img_tag,'Employee_Photo' as remarks from employees a inner join " & strTableName & " b on a.card_no=b.Card_No where b.Emp_Img is not null"
                objOleDbCommand.ExecuteNonQuery()

                ' Image rows with empty data are removed after the insert, because the insert only
                ' excluded nulls.
                objOleDbCommand.CommandText = "delete from tbl_image where len(img_data )<=0"
                objOleDbCommand.ExecuteNonQuery()
                ' The result reads the scratch table, so the caller receives the duplicates that
                ' were skipped, not the employees that were added.
                objOleDbCommand.CommandText = "select trim(a.Emp_Code) as  Emp_Code  ,trim(a.Card_No) as Card_No ,trim(a.Fst_Nm) as  Fst_Nm,trim(a.Lst_Nm) as Lst_Nm  from " & strtbl & " a"

                ' The fill has to run before the scratch table is dropped on the next lines. It
                ' also runs inside the still-open transaction.
                InitializeDataAdapter(objOleDbCommand, "ACCESS")
                AccessDataAdapter.Fill(ds, "Master_info")
                objOleDbCommand.CommandText = "drop table " & strtbl & ""
                objOleDbCommand.ExecuteNonQuery()
                ' The commit is reached only when every statement above succeeded. Any exception
                ' jumps to the rollback, so the import is all or nothing.
                tran.Commit()
            Catch ex As Exception
                ' The exception is not rethrown. The caller only sees the returned DataSet, which
                ' holds no rows if the failure came before the fill.
                If tran IsNot Nothing Then tran.Rollback()
            Finally
                ' Runs after both commit and rollback, so the import table is removed even when
                ' the import failed. It is given strConstring, not the connectionString parameter.
                Drop_Table(strConstring, strTableName)
            End Try
        End Using
        Return ds
    End Function

    ''' <summary>
    ''' Returns the device list with a 0 "chk" column for selection. "-1" returns every device, and
    ''' any other device code returns only the devices that share its BIndex. Only devices whose
    ''' Dev_Location converts to an existing branch id appear, because of the inner join. strDbType
    ''' is not read.
    ''' </summary>
    Function sp_GetToDevice(ByVal connectionString As String, ByVal deviceID As String, Optional strDbType As String = "ACCESS") As DataTable
        Dim dt As New DataTable
        Using objOleDbConnection As New OleDbConnection(connectionString)
            Dim objOleDbCommand As New OleDbCommand
            Try
                objOleDbConnection.Open()
                objOleDbCommand.Connection = objOleDbConnection
                ' The value is trimmed before the check, so " -1" is also treated as a request for
                ' every device.
                If deviceID.Trim = "-1" Then
                    ' RowNum left-pads numeric codes with zeros to 49 characters so that the text
                    ' sort matches numeric order. For example, "7" becomes 48 zeros and a 7, and
                    ' "12" becomes 47 zeros and 12, so 7 sorts before 12. Non-numeric codes sort
                    ' by their trimmed text after the location ordering.
                    objOleDbCommand.CommandText = "select 0 as chk,a.Dev_Id,a.Dev_Code,a.Dev_Name,a.Dev_SortName,a.Dev_ConType,a.Dev_Type,a.Dev_Ip,a.Dev_PortNum,a.Dev_BaudRate,a.Dev_Pwd,a.Dev_ComPort,a.Dev_WorkingStat,a.Product,a.UniqueId,a.dev_sno,a.Brand,a.BIndex,a.IsCloud,b.name as Dev_Location,iif(isnumeric(trim(a.Dev_Code))=True, right(String(49,'0') + a.Dev_Code,49),trim(a.Dev_Code)) as RowNum from Device_info a inner join branch_master b on clng(a.Dev_Location)=b.id Order by Dev_Location,iif(isnumeric(trim(a.Dev_Code))=True, right(String(49,'0') + a.Dev_Code,49),trim(a.Dev_Code))"

                Else
                    ' When the device code is not found, ExecuteScalar returns Nothing, which VB
                    ' converts to 0 on assignment. A null BIndex also becomes 0 through the iif.
                    Dim strbranchid As Integer = 0
                    objOleDbCommand.CommandText = "(select iif(ISNULL(BIndex ),'0',BIndex) from Device_info where Dev_Code =? ) "
                    objOleDbCommand.Parameters.AddWithValue("@Dev_Code", deviceID.ToString)
                    strbranchid = objOleDbCommand.ExecuteScalar
                    ' Cleared because the next query has no placeholder. The BIndex value is
                    ' concatenated into it as a number instead.
                    objOleDbCommand.Parameters.Clear()
                    ' The BIndex filter sits in the join condition. Because it is an inner join,
                    ' this has the same effect as a WHERE clause: only devices with the same
                    ' BIndex and a valid branch are returned.
                    objOleDbCommand.CommandText = "select 0 as chk,a.Dev_Id,a.Dev_Code,a.Dev_Name,a.Dev_SortName,a.Dev_ConType,a.Dev_Type,a.Dev_Ip,a.Dev_PortNum,a.Dev_BaudRate,a.Dev_Pwd,a.Dev_ComPort,a.Dev_WorkingStat,a.Product,a.UniqueId,a.dev_sno,a.Brand,a.BIndex,a.IsCloud,b.name as Dev_Location,iif(isnumeric(trim(a.Dev_Code))=True, right(String(49,'0') + a.Dev_Code,49),trim(a.Dev_Code)) as RowNum from Device_info a inner join branch_master b on (clng(a.Dev_Location)=b.id and a.BIndex=" & strbranchid.ToString & ") Order by Dev_Location,iif(isnumeric(trim(a.Dev_Code))=True, right(String(49,'0') + a.Dev_Code,49),trim(a.Dev_Code))"
                End If


                InitializeDataAdapter(objOleDbCommand, "ACCESS")
                ' On an error the message is shown to the user and the method still returns the
                ' DataTable, which may be empty.
                AccessDataAdapter.Fill(dt)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        Return dt
    End Function
    ''' <summary>
    ''' Returns employee rows for device restore and admin screens, chosen by the tag, which is
    ''' compared case-insensitively. Each branch adds a 0 "chk" column and a zero-padded row_num for
    ''' sorting, like sp_GetToDevice. deviceID is only used by "restore" and "restoreface". Any
    ''' other tag leaves the command text unset. Errors are shown in a message box, and the table is
    ''' returned as filled so far.
    ''' </summary>
    Function sp_GetEmployee4Restore(ByVal connectionString As String, ByVal deviceID As String, ByVal tag As String, Optional strDbType As String = "ACCESS") As DataTable
        Dim dt As New DataTable
        Using objOleDbConnection As New OleDbConnection(connectionString)
            Dim objOleDbCommand As New OleDbCommand
            Try
                objOleDbConnection.Open()
                objOleDbCommand.Connection = objOleDbConnection
                If tag.ToUpper = "restore".ToUpper Then
                    ' Lists every fingerprint and card backup row of one device from
                    ' mst_devbackup. The left joins keep backup rows without a matching employee,
                    ' with 'NA' as the code and location. The card number comes from the enroll
                    ' number and defaults to '0' before clng. Device_Id is converted with cstr so
                    ' the text parameter compares as text.
                    objOleDbCommand.CommandText = "select 0 as chk,iif(isnull(b.employee_code),'NA',trim(b.employee_code)) as employee_code, clng( iif(isnull(a.enroll_no),'0',trim(a.enroll_no)) ) as card_no,iif(isnull(b.employee_fname),'',trim(b.employee_fname) ) & ' ' & iif(isnull(b.employee_lname),'',trim(b.employee_lname)) as name,iif(isnull(c.name),'NA',trim(c.name)) as location,iif(isnull(b.dev_admin),'NA',b.dev_admin)as dev_admin ,a.Device_Id,a.Enroll_No,a.Finger_No,a.Privilige_,a.Password_,a.FP_Data_Binary,a.Face_Data,a.User_EnbStat,a.User_Flag,a.EnrollName,a.CardData,a.FP_Data_String,a.FaceLength,iif(isnumeric(trim(b.employee_code))=True, right(String(49,'0') + b.employee_code,49),trim(b.employee_code)) as row_num from (mst_devbackup a left join employees b on a.Enroll_No = b.card_no) left join branch_master c on c.id=b.branch_id where cstr(a.Device_Id) =? order by iif(isnumeric(trim(b.employee_code))=True, right(String(49,'0') + b.employee_code,49),trim(b.employee_code))"
                    objOleDbCommand.Parameters.AddWithValue("@Device_Id", deviceID)

                ElseIf tag.ToUpper = "deleteadmin".ToUpper Then
                    ' Lists only employees whose dev_admin is 'admin' and who belong to an
                    ' existing branch, because of the inner join.
                    objOleDbCommand.CommandText = "select 0 as chk, trim(b.employee_code) as employee_code,clng(trim(b.card_no)) as card_no,iif(isnull(trim(b.employee_fname)),'',trim(b.employee_fname)) & ' ' & iif(isnull(b.employee_lname),'',trim(b.employee_lname)) as name,trim(c.name) as location,b.dev_admin, iif(isnumeric(trim(b.employee_code))=True, right(String(49,'0') + b.employee_code,49),trim(b.employee_code)) as row_num " & _
                                                    " from employees b  inner join branch_master c on c.id=b.branch_id where b.dev_admin='admin'  order by  iif(isnumeric(trim(b.employee_code))=True, right(String(49,'0') + b.employee_code,49),trim(b.employee_code))"
                ElseIf tag.ToUpper = "NA" Then
                    ' Lists every employee that has a matching branch, with no device filter.
                    objOleDbCommand.CommandText = "select 0 as chk, trim(b.employee_code) as employee_code,clng(trim(b.card_no)) as card_no,iif(isnull(b.employee_fname),'',trim(b.employee_fname)) & ' ' & iif(isnull(b.employee_lname),'',trim(b.employee_lname)) as name,trim(c.name) as location,b.dev_admin, iif(isnumeric(trim(b.employee_code))=True, right(String(49,'0') + b.employee_code,49),trim(b.employee_code)) as row_num " & _
                                                    " from employees b  inner join branch_master c on c.id=b.branch_id  order by  iif(isnumeric(trim(b.employee_code))=True, right(String(49,'0') + b.employee_code,49),trim(b.employee_code))"

                ElseIf tag.ToUpper = "restoreface".ToUpper Then
                    ' Lists face backups for one device from tbl_FaceBackup. It joins employees by
                    ' numeric card number on both sides, so leading zeros or spaces don't prevent
                    ' a match. Backups with no employee get 'NA' placeholders.
                    objOleDbCommand.CommandText = "select 0 as chk," & _
                                                  "iif( isnull(b.employee_code),'NA',trim(b.employee_code)) as employee_code," & _
                                                  "clng(iif(isnull(a.Card_No) ,'0',trim(a.Card_No))) as card_no," & _
                                                  "iif(isnull(b.employee_fname),'',trim(b.employee_fname)) & ' ' & iif(isnull(b.employee_lname),'',trim(b.employee_lname)) as name," & _
                                                  "iif(isnull(c.name),'NA',trim(c.name)) as location,iif(isnull(b.dev_admin),'NA',b.dev_admin) as dev_admin ," & _
                                                  "a.Dev_Code ,a.Face_Data, iif(isnumeric(trim(b.employee_code))=True, right(String(49,'0') + b.employee_code,49),trim(b.employee_code)) as row_num " & _
                                                  "  from ( tbl_FaceBackup a left outer join  employees b on clng(a.Card_No)  = clng(b.card_no))  " & _
                                                  "left join branch_master c on c.id=b.branch_id where a.Dev_Code  = ? " & _
                                                  " order by  iif(isnumeric(trim(b.employee_code))=True, right(String(49,'0') + b.employee_code,49),trim(b.employee_code)) "
                    objOleDbCommand.Parameters.AddWithValue("@Dev_Code", deviceID)
                End If

                InitializeDataAdapter(objOleDbCommand, "ACCESS")
                AccessDataAdapter.Fill(dt)
                ' Only the "restore" query returns these two columns. They are renamed so callers
                ' read them as Privilige and Password, and the other tags skip this.
                If dt.Columns.Contains("Privilige_") Then dt.Columns("Privilige_").ColumnName = "Privilige"
                If dt.Columns.Contains("Password_") Then dt.Columns("Password_").ColumnName = "Password"
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        Return dt
    End Function
End Module
