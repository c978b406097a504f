Imports System.Data.OleDb
Imports Oracle.DataAccess.Client

Partial Module DalModuleFunction

#Region "Declaration"
#End Region

    ''' <summary>
    ''' Runs the whole import on one OLE DB connection and transaction. Input is read from tmpImport
    ''' rather than from Master, and rejected rows are returned as table Master_info.
    ''' </summary>
    Function SP_Imports(ByVal connectionString As String, ByVal Master As DataSet, Optional ByVal strDbType As String = "ACCESS") As DataSet
        Dim result As DataSet = New DataSet
        Dim conn As New OleDbConnection(connectionString)
        Try
            Dim cmd As New OleDbCommand
            Dim tran As OleDbTransaction = Nothing
            Try
                conn.Open()
                tran = conn.BeginTransaction()
                cmd.Connection = conn
                cmd.Transaction = tran

                'Start Company

                If TableExist("CompMst", conn) Then
                    cmd.CommandText = "DROP TABLE CompMst"
                    cmd.ExecuteNonQuery()
                End If

                ' Names are trimmed and de-duplicated here, so each company is inserted once
                ' however many staged rows carry it.
                cmd.CommandText = "select distinct trim(a.CompanyName) as CompanyName into CompMst from tmpImport a where CompanyName IS NOT NULL"
                cmd.ExecuteNonQuery()

                ' The new id is the current highest id plus this name's rank among the staged
                ' names. The rank counts the staged names whose first 49 characters, padded with
                ' spaces, sort at or before this one. Example: highest id 10 and staged names A,
                ' B, C give 11, 12 and 13. Two names that agree in their first 49 characters get
                ' the same rank and so the same id.
                cmd.CommandText = "insert into company_detail(id,code,company_nm,addressL1,addressL2,phone_no,email_id,comp_tag,user_id) select (select max(id) from company_detail) + (select   Count(*)  From CompMst   Where  Left(a.CompanyName+String(50,' '),49) >=  Left(CompanyName+String(50,' '),49) ) AS ID,'Import',trim(a.CompanyName) as CompanyName,'','','','','',0 from CompMst a WHERE trim(a.CompanyName) <> '0' and trim(a.CompanyName) NOT IN (select company_nm from company_detail)"
                cmd.ExecuteNonQuery()

                ' Removes companies whose trimmed name is empty, including any just inserted from
                ' a blank staged name.
                cmd.CommandText = "delete from company_detail where len(trim(company_nm)) <= 0"
                cmd.ExecuteNonQuery()

                ' Staged rows whose CompanyName finds no exact match keep comp_id empty. They are
                ' filled with a default after the employee insert.
                cmd.CommandText = "UPDATE tmpImport INNER JOIN company_detail ON [tmpImport].[CompanyName] = [company_detail].[company_nm] SET [tmpImport].[comp_id]  = [company_detail].[id] "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "DROP TABLE CompMst"
                cmd.ExecuteNonQuery()

                'End Company 

                'Start Location

                If TableExist("Loc", conn) Then
                    cmd.CommandText = "DROP TABLE Loc"
                    cmd.ExecuteNonQuery()
                End If

                ' A Loc table from an earlier run is dropped above so that this select-into can
                ' create it.
                cmd.CommandText = "select distinct trim(a.Branch) as Branch into Loc from tmpImport a where Branch IS NOT NULL"
                cmd.ExecuteNonQuery()

                ' Uses the same rank-based numbering as the company insert. The value 0 is treated
                ' as no branch and is never added.
                cmd.CommandText = "insert into branch_master(id,name) select (select max(id) from branch_master) + (select   Count(*)  From Loc   Where  Left(a.Branch+String(50,' '),49) >=  Left(Branch+String(50,' '),49) ) AS ID,trim(a.Branch) as Branch from Loc a WHERE trim(a.Branch) <> '0' and trim(a.Branch) NOT IN (select name from branch_master)"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "delete from branch_master where len(name) <= 0"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE tmpImport  INNER JOIN  branch_master  ON [tmpImport].[Branch] = [branch_master].[name]  SET [tmpImport].[Loc_id]  = [branch_master ].[id]"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "DROP TABLE Loc"
                cmd.ExecuteNonQuery()

                'End Branch

                'Start Department

                If TableExist("Department", conn) Then
                    cmd.CommandText = "DROP TABLE Department"
                    cmd.ExecuteNonQuery()
                End If

                cmd.CommandText = "select distinct trim(a.Department) as Department into Department from tmpImport a where Department IS NOT NULL"
                cmd.ExecuteNonQuery()


                ' Departments, designations and grades share emp_common_master and number from the
                ' highest id below 1000. Each step therefore starts after the ids the step before
                ' it added. Example: highest id under 1000 is 40 and two departments are new,
                ' giving 41 and 42. Designations then start at 43.
                cmd.CommandText = "insert into emp_common_master(id,name,tag_type) select (select max(id) from emp_common_master where id<1000) + (select   Count(*)  From Department   Where  Left(a.Department+String(50,' '),49) >=  Left(Department+String(50,' '),49) ) AS ID,trim(a.Department) as Department,'DEPARTMENT' as tag_type  from Department a WHERE trim(a.Department) <> '0' and trim(a.Department) NOT IN (select name from emp_common_master where tag_type='DEPARTMENT')"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "delete from emp_common_master where tag_type='DEPARTMENT' and len(name) <= 0 "
                cmd.ExecuteNonQuery()

                ' The tag_type condition is required because emp_common_master holds departments,
                ' designations, grades and other lists with overlapping names.
                cmd.CommandText = "UPDATE tmpImport  INNER JOIN  emp_common_master  ON( [tmpImport].[Department] = [emp_common_master].[name] and[emp_common_master].tag_type='DEPARTMENT')  SET [tmpImport].[Dept_id]  = [emp_common_master ].[id]"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "DROP TABLE Department"
                cmd.ExecuteNonQuery()

                'End Department

                'Start Designation 

                If TableExist("Designation", conn) Then
                    cmd.CommandText = "DROP TABLE Designation"
                    cmd.ExecuteNonQuery()
                End If

                cmd.CommandText = "select distinct trim(a.Designation) as Designation into Designation from tmpImport a where Designation IS NOT NULL"
                cmd.ExecuteNonQuery()

                ' This reads the highest id below 1000 after the departments were inserted, so its
                ' order relative to that step fixes which ids designations get.
                cmd.CommandText = "insert into emp_common_master(id,name,tag_type) select (select max(id) from emp_common_master where id<1000) + (select   Count(*)  From Designation   Where  Left(a.Designation+String(50,' '),49) >=  Left(Designation+String(50,' '),49) ) AS ID,trim(a.Designation) as Designation,'DESIGNATION' as tag_type  from Designation a WHERE trim(a.Designation) <> '0' and trim(a.Designation) NOT IN (select name from emp_common_master where tag_type='DESIGNATION')"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "delete from emp_common_master where tag_type='DESIGNATION' and len(name) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE tmpImport  INNER JOIN  emp_common_master  ON( [tmpImport].[Designation] = [emp_common_master].[name] and[emp_common_master].tag_type='DESIGNATION')  SET [tmpImport].[Desig_id]  = [emp_common_master ].[id]"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "DROP TABLE Designation"
                cmd.ExecuteNonQuery()


                'End Designation

                'Start Grade 

                If TableExist("Grade", conn) Then
                    cmd.CommandText = "DROP TABLE Grade"
                    cmd.ExecuteNonQuery()
                End If

                cmd.CommandText = "select distinct trim(a.Grade) as Grade into Grade from tmpImport a where Grade IS NOT NULL"
                cmd.ExecuteNonQuery()

                ' Grades follow designations and so number after them.
                cmd.CommandText = "insert into emp_common_master(id,name,tag_type) select (select max(id) from emp_common_master where id<1000) + (select   Count(*)  From Grade   Where  Left(a.Grade+String(50,' '),49) >=  Left(Grade+String(50,' '),49) ) AS ID,trim(a.Grade) as Designation,'GRADE' as tag_type  from Grade a WHERE trim(a.Grade) <> '0' and trim(a.Grade) NOT IN (select name from emp_common_master where tag_type='GRADE')"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "delete from emp_common_master where tag_type='GRADE' and len(name) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE tmpImport  INNER JOIN  emp_common_master  ON( [tmpImport].[Grade] = [emp_common_master].[name] and [emp_common_master].tag_type='GRADE')  SET [tmpImport].[Grade_id]  = [emp_common_master ].[id]"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "DROP TABLE Grade"
                cmd.ExecuteNonQuery()

                ' DupEmp is dropped here because the card duplicate step below creates it with
                ' select-into.
                If TableExist("DupEmp", conn) Then
                    cmd.CommandText = "DROP TABLE DupEmp"
                    cmd.ExecuteNonQuery()
                End If

                ' The lookups below only link ids for rows whose names match exactly. They add no
                ' missing categories, shift groups, shifts or places. Unmatched rows are filled
                ' with defaults later.
                cmd.CommandText = "UPDATE tmpImport  INNER JOIN  category_master_tra  ON( [tmpImport].[EmployeeGroup] = [category_master_tra].[name])  SET [tmpImport].[CateId]=[category_master_tra].[id]"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE tmpImport  INNER JOIN  emp_common_master  ON( [tmpImport].[ShiftGroup]=[emp_common_master].[name] and [emp_common_master].tag_type='ShiftGroup')  SET [tmpImport].[ShiftGroupId]=[emp_common_master].[id]"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE tmpImport  INNER JOIN  shift_master ON( [tmpImport].[DefaultShift]=[shift_master].[name])  SET [tmpImport].[ShiftId]=[shift_master].[id]"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE tmpImport  INNER JOIN  country_state_city ON( [tmpImport].[Country]=[country_state_city].[name] and [country_state_city].tag_type='COUNTRY')  SET [tmpImport].[CountryId]=[country_state_city].[id]"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE tmpImport  INNER JOIN  country_state_city ON( [tmpImport].[StateName]=[country_state_city].[name] and [country_state_city].tag_type='STATE')  SET [tmpImport].[StateId]=[country_state_city].[id]"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE tmpImport  INNER JOIN  country_state_city ON( [tmpImport].[City]=[country_state_city].[name] and [country_state_city].tag_type='CITY')  SET [tmpImport].[CityId]=[country_state_city].[id]"
                cmd.ExecuteNonQuery()

                ' Rows whose card number already exists are copied to DupEmp and then removed from
                ' tmpImport. Select-into creates DupEmp, so it must run before the employee-code
                ' append below, and DupEmp must not exist beforehand.
                cmd.CommandText = "select * into DupEmp from tmpImport where CardNo in (select Card_No from employees)"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "delete from tmpImport where CardNo in (select Card_No from employees)"
                cmd.ExecuteNonQuery()

                ' This runs after the card duplicates are deleted. A row that clashes on both card
                ' and code therefore lands in DupEmp only once.
                cmd.CommandText = "insert into DupEmp select * from tmpImport where EmployeeCode in (select employee_code from employees)"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "delete from tmpImport where EmployeeCode in (select employee_code from employees)"
                cmd.ExecuteNonQuery()

                ' Employee ids use the same rank rule, keyed on EmployeeCode. The iif turns an
                ' empty employees table into 0, so the first import starts at 1. Example: highest
                ' employee_id 100 and codes E1, E2 give 101 and 102. This runs after the duplicate
                ' rows are removed, so ranks count only the rows that are inserted. paygroup_id is
                ' always 1 here.
                cmd.CommandText = "insert into employees (employee_id,employee_code,employee_fname,employee_lname,gender,comp_id,branch_id,department_id,designation_id,grade_id,birth_date,join_date,confirm_date,Card_No,employment_type,machine_no,father_fname, marital_status, spouse_fname, res_address1, res_mobile_no, email, res_city_id, res_state_id, res_country_id, category_id, shift_id, shift_groupid, autoshift_alwd, Probation_month ,[pan_no],[Aadhar_No],drive_licence_no,paygroup_id) select (select iif(isnull(max(employee_id)),0,max(employee_id)) from employees)  + (select   Count(*)  From tmpImport  Where  Left(a.EmployeeCode+String(50,' '),49) >=  Left(EmployeeCode+String(50,' '),49) ) AS [Emp_id],trim(EmployeeCode) as EmployeeCode ,trim(EmpFirstName) as EmpFirstName,trim(EmpLastName) as EmpLastName ,trim(Gender) as Gender,Comp_Id,Loc_Id,Dept_Id,Desig_Id,Grade_Id,DateOfBirth,JoinDate,ConfirmationDate,CardNo,EmploymentType,DeviceCode,FatherName,MaritalStatus,SpouseName,Address,Mobile,EmailId,CityId,StateId,CountryId,CateId,ShiftId,ShiftGroupId,AutoShift,ProbationMonth,PANNo,AadharNo,DrivingLicence,1 as paygroup_id from tmpImport a"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "drop table tmpImport"
                cmd.ExecuteNonQuery()

                ' The default-filling updates below have no filter on the imported rows. Any
                ' existing employee with the same blank field is filled as well.
                cmd.CommandText = "UPDATE employees SET employee_lname = '' where employee_lname IS NULL or len(employee_lname) <= 0 "
                cmd.ExecuteNonQuery()
                ' Any gender other than exactly Male or Female, including blanks, becomes Male.
                cmd.CommandText = "UPDATE employees SET gender = 'Male' where gender IS NULL or len(gender) <= 0 or gender not in ('Male','Female')"
                cmd.ExecuteNonQuery()

                Dim recId As Integer = 0
                ' A blank lookup id defaults to the highest id in that table, which may be a row
                ' this import just added. If the table is empty, max returns Null and
                ' Convert.ToInt32 throws. That aborts and rolls back the whole import.
                cmd.CommandText = "select max(id) from company_detail"
                recId = Convert.ToInt32(cmd.ExecuteScalar)
                cmd.CommandText = "UPDATE employees SET comp_id = " + recId.ToString + " where comp_id IS NULL or len(comp_id) <= 0"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "select max(id) from branch_master"
                recId = Convert.ToInt32(cmd.ExecuteScalar)
                cmd.CommandText = "UPDATE employees SET branch_id = " + recId.ToString + " where branch_id IS NULL or len(branch_id) <= 0"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "select max(id) from emp_common_master where tag_type='DEPARTMENT'"
                recId = Convert.ToInt32(cmd.ExecuteScalar)
                cmd.CommandText = "UPDATE employees SET department_id = " + recId.ToString + " where department_id IS NULL or len(department_id) <= 0"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "select max(id) from emp_common_master where tag_type='DESIGNATION'"
                recId = Convert.ToInt32(cmd.ExecuteScalar)
                cmd.CommandText = "UPDATE employees SET designation_id = " + recId.ToString + " where designation_id IS NULL or len(designation_id) <= 0"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "select max(id) from emp_common_master where tag_type='GRADE'"
                recId = Convert.ToInt32(cmd.ExecuteScalar)
                cmd.CommandText = "UPDATE employees SET grade_id = " + recId.ToString + " where grade_id IS NULL or len(grade_id) <= 0"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "select max(id) from category_master_tra"
                recId = Convert.ToInt32(cmd.ExecuteScalar)
                cmd.CommandText = "UPDATE employees SET category_id = " + recId.ToString + " where category_id IS NULL or len(category_id) <= 0"
                cmd.ExecuteNonQuery()

                ' 01/01/1900 stands in for "no date" in every date column filled below.
                cmd.CommandText = "UPDATE employees SET birth_date='01/01/1900' where birth_date IS NULL or len(birth_date) <= 0"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET join_date='01/01/1900' where join_date IS NULL or len(join_date) <= 0"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET confirm_date='01/01/1900' where confirm_date IS NULL or len(confirm_date) <= 0"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET resig_date='01/01/1900' where resig_date IS NULL or len(resig_date) <=0"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET left_date='01/01/1900' where left_date IS NULL or len(left_date) <= 0"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET retire_date='01/01/1900' where retire_date IS NULL or len(retire_date) <= 0"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET birth_Place = '' where birth_Place IS NULL or len(birth_Place) <= 0"
                cmd.ExecuteNonQuery()

                ' A blank card number falls back to the employee code. Rows skipped for duplicates
                ' never reach this point.
                cmd.CommandText = "UPDATE employees SET Card_No = employee_code where Card_No IS NULL or len(Card_No) <= 0"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET EmployeeRFIDNumber = '' where EmployeeRFIDNumber IS NULL or len(EmployeeRFIDNumber) <= 0"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET employment_type = 'Permanent' where employment_type IS NULL or len(employment_type) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET EmployeeDevicePassword = '' where EmployeeDevicePassword IS NULL or len(EmployeeDevicePassword) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET EmployeeDeviceGroup = '' where EmployeeDeviceGroup IS NULL or len(EmployeeDeviceGroup) <= 0 "
                cmd.ExecuteNonQuery()


                cmd.CommandText = "UPDATE employees SET father_fname = '' where father_fname IS NULL or len(father_fname) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET monther_fname = '' where monther_fname IS NULL or len(monther_fname) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET monther_lname = '' where monther_lname IS NULL or len(monther_lname) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET res_address1 = '' where res_address1 IS NULL or len(res_address1) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET res_address2 = '' where res_address2 IS NULL or len(res_address2) <= 0 "
                cmd.ExecuteNonQuery()


                ' -1 marks an unknown country, state or city, unlike the other lookups, which
                ' default to an existing id.
                cmd.CommandText = "UPDATE employees SET res_country_id = -1 where res_country_id IS NULL or len(res_country_id) <= 0"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET res_state_id = -1 where res_state_id IS NULL or len(res_state_id) <= 0"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET res_city_id = -1 where res_city_id IS NULL or len(res_city_id) <= 0"
                cmd.ExecuteNonQuery()


                cmd.CommandText = "UPDATE employees SET res_pincode = '' where res_pincode IS NULL or len(res_pincode) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET per_address1 = '' where per_address1 IS NULL or len(per_address1) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees    SET per_address2 = '' where per_address2 IS NULL or len(per_address2) <= 0 "
                cmd.ExecuteNonQuery()


                cmd.CommandText = "UPDATE employees SET per_country_id = -1 where per_country_id IS NULL or len(per_country_id) <= 0"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET per_state_id = -1 where per_state_id IS NULL or len(per_state_id) <= 0"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET per_city_id = -1 where per_city_id IS NULL or len(per_city_id) <= 0"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET per_pincode = '' where per_pincode IS NULL or len(per_pincode) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET res_phone_no = '' where res_phone_no IS NULL or len(res_phone_no) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET res_mobile_no = '' where res_mobile_no IS NULL or len(res_mobile_no) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET email = '' where email IS NULL or len(email) <= 0 "
                cmd.ExecuteNonQuery()

                ' Blood group, nationality, religion and social status take the highest id of
                ' their tag_type. An empty tag_type makes the conversion throw and rolls back the
                ' import.
                cmd.CommandText = "select max(id) from emp_common_master where tag_type='BLOODGROUP'"
                recId = Convert.ToInt32(cmd.ExecuteScalar)
                cmd.CommandText = "UPDATE employees SET bloodgroup = " + recId.ToString() + " where bloodgroup IS NULL or len(bloodgroup) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET physical_status = '' where physical_status IS NULL or len(physical_status) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET extension_no = '' where extension_no IS NULL or len(extension_no) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET login_name = '' where login_name IS NULL or len(login_name) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET login_password = '' where login_password IS NULL or len(login_password) <= 0 "
                cmd.ExecuteNonQuery()

                ' The iif makes an empty holidaygroup_master default to 0 instead of throwing. The
                ' leave group lookup below has no such guard.
                cmd.CommandText = "select iif(isnull(max(id)),0,max(id)) from holidaygroup_master"
                recId = Convert.ToInt32(cmd.ExecuteScalar)
                cmd.CommandText = "UPDATE employees SET holiday_group = " + recId.ToString() + " where holiday_group IS NULL or len(holiday_group) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "select max(id) from leavegroup_master"
                recId = Convert.ToInt32(cmd.ExecuteScalar)
                cmd.CommandText = "UPDATE employees SET leave_group = " + recId.ToString() + " where leave_group IS NULL or len(leave_group) <= 0 "
                cmd.ExecuteNonQuery()

                ' The default shift group is the lowest grp_id. The default shift is the lowest
                ' master_id within that same group, so the two defaults always belong together.
                cmd.CommandText = "select min(grp_id) from grp_master_assign"
                recId = Convert.ToInt32(cmd.ExecuteScalar)
                cmd.CommandText = "UPDATE employees SET shift_groupid = " + recId.ToString() + " where shift_groupid IS NULL or len(shift_groupid) <= 0 "
                cmd.ExecuteNonQuery()

                ' This query repeats the min(grp_id) subquery rather than reusing recId, so it
                ' stays tied to the group chosen above.
                cmd.CommandText = "select min(master_id) from grp_master_assign where grp_id=(select min(grp_id) from grp_master_assign)"
                recId = Convert.ToInt32(cmd.ExecuteScalar)
                cmd.CommandText = "UPDATE employees SET shift_id = " + recId.ToString() + " where shift_id IS NULL or len(shift_id) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET paygroup_id = 0 where paygroup_id IS NULL or len(paygroup_id) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET ot_alwd = 'No' where ot_alwd IS NULL or len(ot_alwd) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET ot_grp_id = 0 where ot_grp_id IS NULL or len(ot_grp_id) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET bonus_alwd = '' where bonus_alwd IS NULL or len(bonus_alwd) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET bonus_grp_id = 0 where bonus_grp_id IS NULL or len(bonus_grp_id) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET marital_status = 'Unmarried' where marital_status IS NULL or len(marital_status) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "select max(id) from emp_common_master where tag_type='NATIONALITY'"
                recId = Convert.ToInt32(cmd.ExecuteScalar)
                cmd.CommandText = "UPDATE employees SET nationality =" + recId.ToString() + " where nationality IS NULL or len(nationality) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "select max(id) from emp_common_master where tag_type='RELIGION'"
                recId = Convert.ToInt32(cmd.ExecuteScalar)
                cmd.CommandText = "UPDATE employees SET religion =" + recId.ToString() + " where religion IS NULL or len(religion) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "select max(id) from emp_common_master where tag_type='SOCIALSTATUS'"
                recId = Convert.ToInt32(cmd.ExecuteScalar)
                cmd.CommandText = "UPDATE employees SET Social_Status = " + recId.ToString() + " where Social_Status IS NULL or len(Social_Status) <= 0 "
                cmd.ExecuteNonQuery()

                ' The default machine number is the highest device code. If Device_info is empty,
                ' the conversion throws and the import rolls back.
                cmd.CommandText = "select max(Dev_Code) from Device_info"
                recId = Convert.ToInt32(cmd.ExecuteScalar)
                cmd.CommandText = "UPDATE employees SET machine_no =" + recId.ToString() + " where machine_no IS NULL or len(machine_no) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET bank_account = '' where bank_account IS NULL or len(bank_account) <= 0 "
                cmd.ExecuteNonQuery()


                cmd.CommandText = "UPDATE employees SET bank_name = '' where bank_name IS NULL or len(bank_name) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET bank_branch_name = '' where bank_branch_name IS NULL or len(bank_branch_name) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET code_ifsc = '' where code_ifsc IS NULL or len(code_ifsc) <= 0 "
                cmd.ExecuteNonQuery()


                cmd.CommandText = "UPDATE employees SET reason_resign = '' where reason_resign IS NULL or len(reason_resign) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET pf_alwd = '' where pf_alwd IS NULL or len(pf_alwd) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET pf_no = '' where pf_no IS NULL or len(pf_no) <= 0 "
                cmd.ExecuteNonQuery()


                cmd.CommandText = "UPDATE employees SET esi_alwd = '' where esi_alwd IS NULL or len(esi_alwd) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET esi_no = '' where esi_no IS NULL or len(esi_no) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET Marriage_Date = '01/01/1900' where Marriage_Date IS NULL or len(Marriage_Date) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET Emergency_No = '' where Emergency_No IS NULL or len(Emergency_No) <= 0 "
                cmd.ExecuteNonQuery()


                cmd.CommandText = "UPDATE employees SET spouse_fname = '' where spouse_fname IS NULL or len(spouse_fname) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET spouse_Lname = '' where spouse_Lname IS NULL or len(spouse_Lname) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET passport_no = '' where passport_no IS NULL or len(passport_no) <= 0 "
                cmd.ExecuteNonQuery()


                cmd.CommandText = "UPDATE employees SET passport_valid_dt = '01/01/1900' where passport_valid_dt IS NULL or len(passport_valid_dt) <= 0 "
                cmd.ExecuteNonQuery()


                cmd.CommandText = "UPDATE employees SET drive_licence_no = '' where drive_licence_no IS NULL or len(drive_licence_no) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET drive_licence_date = '01/01/1900' where drive_licence_date IS NULL or len(drive_licence_date) <= 0 "
                cmd.ExecuteNonQuery()


                cmd.CommandText = "UPDATE employees SET drive_badge_Number = '' where drive_badge_Number IS NULL or len(drive_badge_Number) <= 0 "
                cmd.ExecuteNonQuery()


                cmd.CommandText = "UPDATE employees SET drive_badge_exp_date = '01/01/1900' where drive_badge_exp_date IS NULL or len(drive_badge_exp_date) <= 0 "
                cmd.ExecuteNonQuery()


                cmd.CommandText = "UPDATE employees SET Election_card_number = '' where Election_card_number IS NULL or len(Election_card_number) <= 0 "
                cmd.ExecuteNonQuery()


                cmd.CommandText = "UPDATE employees SET Emp_Height_cms = 0 where Emp_Height_cms IS NULL or len(Emp_Height_cms) <= 0 "
                cmd.ExecuteNonQuery()


                cmd.CommandText = "UPDATE employees SET Emp_identy_mark = '' where Emp_identy_mark IS NULL or len(Emp_identy_mark) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET Emp_DoctorName = '' where Emp_DoctorName IS NULL or len(Emp_DoctorName) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET Emp_lwf_number = '' where Emp_lwf_number IS NULL or len(Emp_lwf_number) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET Total_child = 0 where Total_child IS NULL or len(Total_child) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET Total_child_studying = 0 where Total_child_studying IS NULL or len(Total_child_studying) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET dev_admin = 'USER' where dev_admin IS NULL or len(dev_admin) <= 0 "
                cmd.ExecuteNonQuery()


                ' New and existing employees with a blank is_active become active.
                cmd.CommandText = "UPDATE employees SET is_active = 1 where is_active IS NULL or len(is_active) <= 0 "
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET allowed_location = '' where allowed_location IS NULL or len(allowed_location) <= 0"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET mode_of_payment = 'Cash' where mode_of_payment IS NULL or len(mode_of_payment) <= 0"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE employees SET autoshift_alwd = 'No' where autoshift_alwd IS NULL or len(autoshift_alwd) <= 0"
                cmd.ExecuteNonQuery()

                ' DupEmp is read before it is dropped and inside the open transaction. The
                ' rejected rows reach the caller as table Master_info.
                cmd.CommandText = "select CompanyName,EmployeeCode,CardNo,DeviceCode,EmpFirstName,EmpLastName,DateOfBirth,JoinDate,EmploymentType,ConfirmationDate,Branch,Department,Designation,Grade,Gender from DupEmp"
                InitializeDataAdapter(cmd, "ACCESS")
                AccessDataAdapter.Fill(result, "Master_info")

                cmd.CommandText = "DROP TABLE DupEmp"
                cmd.ExecuteNonQuery()

                ' Nothing above is visible to other connections until tran.Commit. Any failure
                ' before it undoes the lookup inserts as well as the employee inserts.
                tran.Commit()
            Catch ex As Exception
                If tran IsNot Nothing Then
                    tran.Rollback()
                End If
                Throw
            End Try
        Finally
            ' Disposing the connection also ends any transaction that is still open.
            If Not conn Is Nothing Then
                conn.Dispose()
            End If
        End Try

        Return result
    End Function
End Module
