' Builds the Microsoft Access database schema. CreatetableAccess gets the ordered list of DDL and
' seed-insert statements from AccessTableQueries. It passes that list, with the connection string
' G_ConString and the tag "ACCESS", to Insert_Multiple_Tran. Only when that call returns True does
' it go on to Default_Data_Creation_Access with the same tag. The order of statements matters:
' every table named in a FOREIGN KEY clause is created before the table that references it, and
' each seed insert follows the CREATE of its table.
Imports System.Data
Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Security.Cryptography
Imports System.Text.RegularExpressions
Imports System.Net.NetworkInformation
Imports System.Drawing.Drawing2D
Imports talleNex.BL_Workforce.AllBL
Imports System.ServiceProcess
Imports talleNex.BL_Workforce
Imports System.Drawing
Imports System.Security.AccessControl
Imports System.Security.Principal

Partial Module ModMain

#Region "call procedure"
    ''' <summary>
    ''' Entry point for a fresh Access database. It takes no parameters and returns nothing, so a
    ''' caller learns of a failure only through the message box in the Catch block. When the table
    ''' step returns False, the caller learns nothing at all.
    ''' </summary>
    Sub CreatetableAccess()
        ' One Try covers both the table step and the default-data step, so an exception in either
        ' one ends the whole procedure at the same handler.
        Try
            ' Holds the Boolean that Insert_Multiple_Tran returns. If that call throws, control
            ' goes to the Catch before this value is ever tested.
            Dim b As Boolean

            'Execute and create tables
            b = Insert_Multiple_Tran(G_ConString, AccessTableQueries(), "ACCESS")

            ' Default data is attempted only after a True result. A False result skips it
            ' silently, because no message is raised on that path.
            If b = True Then
                ' Gets the same "ACCESS" tag as the table step and runs strictly after it, so the
                ' statements from AccessTableQueries have already been submitted when it starts.
                Default_Data_Creation_Access("ACCESS")
            End If

        Catch ex As Exception
            ' Shows only the exception text and does not rethrow. The caller therefore carries on
            ' as though the procedure had finished.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The statements that create every table of the Access database and record its release, in
    ''' order. Createtable and CreateOracle_Script build the same tables on SQL Server and Oracle.
    ''' </summary>
    Function AccessTableQueries() As ArrayList
            ' A new list of plain SQL strings is built on every call. List order is execution
            ' order, so a new statement must be added after every table it refers to.
            Dim listQuery As New ArrayList

            ''Create tables query
            listQuery.Add("create table release_info(rel_id number,rel_version Text(100),rel_date datetime,remarks Text(100))")

            'insert release data
            listQuery.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(9,'3.0.8',cdate('2019-04-01'),'Version 3.0.8') ")
            ' Each release row supplies rel_id itself, rising by one per row from 9 to 13, because
            ' rel_id is a plain number column with no key or counter. cdate turns the quoted text
            ' into an Access date value.
            listQuery.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(10,'3.0.9',cdate('2020-01-28'),'Version 3.0.9') ")
            listQuery.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(11,'3.0.10',cdate('2020-03-28'),'Version 3.0.10') ")
            listQuery.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(12,'3.0.11',cdate('2020-08-26'),'Version 3.0.11') ")
            listQuery.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(13,'3.0.12',cdate('2020-11-24'),'Version 3.0.12') ")

            'Base/Main table
            listQuery.Add("CREATE TABLE company_detail (id number PRIMARY KEY Not Null,code Text(15) Not Null,company_nm Text(100) WITH COMPRESSION,addressL1 Text(100) WITH COMPRESSION,addressL2 Text(100) WITH COMPRESSION,country_nm Text(100) WITH COMPRESSION,state_nm Text(50) WITH COMPRESSION,city_nm Text(50) WITH COMPRESSION,pin_code Text(20) WITH COMPRESSION,phone_no Text(50) Not Null,email_id Text(100) Not Null, website Text(100) WITH COMPRESSION, company_logo memo,tin_no Text(50) WITH COMPRESSION,pan_no Text(50) WITH COMPRESSION,comp_tag Text(3) Not Null,user_id number Not Null,pf_alwd Text(3) WITH COMPRESSION,pf_no Text(50) WITH COMPRESSION,pf_startfrom datetime,pf_office Text(100) WITH COMPRESSION,esic_alwd Text(3) WITH COMPRESSION,esic_no Text(50) WITH COMPRESSION,esic_startfrom datetime,esic_office Text(100) WITH COMPRESSION,emplr_name Text(50) WITH COMPRESSION,emplr_desig Text(50) WITH COMPRESSION,emplr_addrs Text(200) WITH COMPRESSION)")
            ' Login_info keys on id, which is a plain number and not a counter, so every insert
            ' must supply its own unused id. The bracketed names such as [mobile_no] are ordinary
            ' identifiers and would work the same without brackets. The tab characters inside the
            ' string are only whitespace to the SQL parser.
            listQuery.Add("create table Login_info (id number PRIMARY KEY Not Null, login_name Text(50) Not Null, user_password Text(50) Not Null, login_type Text(50) WITH COMPRESSION,permission_id number,[mobile_no] Text(100) WITH COMPRESSION,[user_emailid] Text(150) WITH COMPRESSION,[emp_id]  number,	[address] memo,[remarks] memo,[is_active]  number,	[tag_type] Text(20) WITH COMPRESSION)")
            ' country_state_city must be created before branch_master and employees, because their
            ' foreign keys point at its id. Country, state and city keys all target this same id
            ' column. The constraint therefore checks only that the id exists, not which kind of
            ' row it is; each row carries parent_id and tag_type for that.
            listQuery.Add("CREATE TABLE country_state_city(id number PRIMARY KEY Not Null, name Text(100) Not Null, parent_id number Not Null, tag_type Text(20) Not Null, pin_code Text(20) WITH COMPRESSION, std_code Text(20) WITH COMPRESSION, remarks Text(200) WITH COMPRESSION)")
            ' emp_common_master is the single target of many foreign keys: department,
            ' designation, grade, bloodgroup, nationality, religion and Social_Status in
            ' employees, plus class_id, leave_id and approval_id elsewhere. Because all of them
            ' point at one id column, the database accepts any existing id in any of these roles.
            ' Only tag_type tells the rows apart.
            listQuery.Add("CREATE TABLE emp_common_master (id number PRIMARY KEY Not Null,name Text(100) Not Null,tag_type Text (20) Not Null,disp_name Text(100) WITH COMPRESSION,ot_apply integer,comp_leave integer,remarks Text(200) WITH COMPRESSION,without_pay Text(3) WITH COMPRESSION,is_maternity Text(3) WITH COMPRESSION,leave_tag_id integer)")
            ' branch_master must come after country_state_city, because its three constraints name
            ' that table. It must also come before employees, whose branch_id key points here.
            ' Moving it below either one would make a CREATE fail.
            listQuery.Add("CREATE TABLE branch_master (id number PRIMARY KEY Not Null, name Text (100) Not Null, addressL1 Text(100) WITH COMPRESSION, addressL2 Text(100) WITH COMPRESSION, country_id number, state_id number, city_id number, pin_code Text(20) WITH COMPRESSION, branch_phoneno Text(50) WITH COMPRESSION, branch_mobileno Text(50) WITH COMPRESSION, branch_email Text(100) WITH COMPRESSION, remarks Text(200) WITH COMPRESSION, auto_series Text(3) WITH COMPRESSION, prefix Text(10) WITH COMPRESSION, suffix Text(10) WITH COMPRESSION, start_no number, numeric_width number, pad_char Text(1) WITH COMPRESSION,pf_alwd Text(3) WITH COMPRESSION,pf_no Text(50) WITH COMPRESSION,pf_startfrom datetime,pf_office Text(100) WITH COMPRESSION,esic_alwd Text(3) WITH COMPRESSION,esic_no Text(50) WITH COMPRESSION,esic_startfrom datetime,esic_office Text(100) WITH COMPRESSION, constraint fk_country_id FOREIGN KEY (country_id) REFERENCES country_state_city(id), constraint fk_state_id FOREIGN KEY (state_id) REFERENCES country_state_city(id), constraint fk_city_id FOREIGN KEY (city_id) REFERENCES country_state_city(id) )")
            'end base/main table

            'category-rule-roster
            listQuery.Add("CREATE TABLE category_rules(id number PRIMARY KEY Not Null,	disp_pos number Not Null,applied number Not Null,	name Text(200) Not Null,time_value number,deduct_value Text(30) WITH COMPRESSION )")
            ' category_master keys on the counter sno, not on id, so id is not unique. One
            ' category can span several rows, each with its own rule_id, rule_name, time_value,
            ' deduct_value and applicable_date.
            listQuery.Add("create table category_master (sno  counter Not Null ,id number Not Null,name Text(50) Not Null,applicable_date datetime Not Null,rule_id number Not Null,disp_pos number Not Null,applied number Not Null, rule_name Text(200) Not Null,time_value number, deduct_value Text(30) WITH COMPRESSION, remarks Text(200) WITH COMPRESSION,first_weekly_off Text(30) WITH COMPRESSION,second_weekly_off Text(30) WITH COMPRESSION,att_start_date datetime,probation_month integer, PRIMARY KEY  (sno) )")
            ' category_master_tra repeats category_master column for column. The only difference
            ' is that name may be null here.
            listQuery.Add("create table category_master_tra (sno  counter Not Null,id number Not Null,name Text(50) WITH COMPRESSION,applicable_date datetime Not Null,rule_id number Not Null,disp_pos number Not Null,applied number Not Null, rule_name Text(200) Not Null,time_value number, deduct_value Text(30) WITH COMPRESSION, remarks Text(200) WITH COMPRESSION,first_weekly_off Text(30) WITH COMPRESSION,second_weekly_off Text(30) WITH COMPRESSION,att_start_date datetime,probation_month integer, PRIMARY KEY  (sno ) ) ")

            'employee
            listQuery.Add("CREATE TABLE employees (employee_id number Not Null, employee_code Text(50) WITH COMPRESSION, employee_fname memo WITH COMPRESSION, employee_lname memo WITH COMPRESSION, gender Text(10) WITH COMPRESSION, comp_id number, branch_id number,department_id number, designation_id number, grade_id number, category_id number, birth_date datetime, join_date datetime, confirm_date datetime, resig_date datetime, left_date datetime, retire_date datetime, birth_Place memo WITH COMPRESSION, card_no Text(50) WITH COMPRESSION, EmployeeRFIDNumber memo WITH COMPRESSION, employment_type memo WITH COMPRESSION, EmployeeDevicePassword memo WITH COMPRESSION, EmployeeDeviceGroup memo WITH COMPRESSION, father_fname memo WITH COMPRESSION, father_lname memo WITH COMPRESSION, monther_fname memo WITH COMPRESSION, monther_lname memo WITH COMPRESSION, res_address1 memo WITH COMPRESSION, res_address2 memo WITH COMPRESSION, res_country_id number, res_state_id number, res_city_id number, res_pincode memo, per_address1 memo WITH COMPRESSION, per_address2 memo WITH COMPRESSION, per_country_id number, per_state_id number, per_city_id number, per_pincode memo, res_phone_no memo WITH COMPRESSION, res_mobile_no memo WITH COMPRESSION, email memo, bloodgroup number, physical_status Text(30)  WITH COMPRESSION, extension_no memo, login_name memo WITH COMPRESSION, login_password Text (50)  WITH COMPRESSION, holiday_group number, leave_group number, paygroup_id number, shift_groupid number, ot_alwd Text(3)  WITH COMPRESSION, ot_grp_id number, bonus_alwd Text(3)  WITH COMPRESSION, bonus_grp_id number, shift_roasterid number, marital_status Text(30)  WITH COMPRESSION, nationality number, religion number, Social_Status number, machine_no memo, bank_account memo, bank_name memo, bank_branch_name memo, code_ifsc Text(30)  WITH COMPRESSION, reason_resign memo, pf_alwd Text(3)  WITH COMPRESSION, pf_no Text (30)  WITH COMPRESSION, esi_alwd Text(3)  WITH COMPRESSION, esi_no Text(30)  WITH COMPRESSION, Marriage_Date datetime, Emergency_No memo, spouse_fname memo, spouse_Lname memo, passport_no Text(30)  WITH COMPRESSION, passport_valid_dt datetime, drive_licence_no memo, drive_licence_date datetime, drive_badge_Number memo, drive_badge_exp_date datetime, Election_card_number memo, Emp_Height_cms double , Emp_identy_mark memo, Emp_DoctorName memo, Emp_lwf_number Text(30)  WITH COMPRESSION, Total_child number, Total_child_studying number,dev_admin Text(10) WITH COMPRESSION,shift_id number,is_active number,allowed_location memo,mode_of_payment Text(20),autoshift_alwd Text(3),compoff_alwd Text(3),deleted integer,del_time datetime,del_by integer,probation_month integer,pan_no Text(100) WITH COMPRESSION,left_reason Text(100) WITH COMPRESSION,bank_id integer,pt_alwd Text(3) WITH COMPRESSION,pt_id integer,aadhar_no Text(100) WITH COMPRESSION,PRIMARY KEY (employee_id),constraint fk_emp_rescountry_id FOREIGN KEY (res_country_id) REFERENCES country_state_city(id), constraint fk_emp_resstate_id FOREIGN KEY (res_state_id) REFERENCES country_state_city(id), constraint fk_emp_rescity_id FOREIGN KEY (res_city_id) REFERENCES country_state_city(id), constraint fk_emp_percountry_id FOREIGN KEY (per_country_id) REFERENCES country_state_city(id),constraint fk_emp_perstate_id FOREIGN KEY (per_state_id) REFERENCES country_state_city(id), constraint fk_emp_percity_id FOREIGN KEY (per_city_id) REFERENCES country_state_city(id), constraint fk_emp_branch_id FOREIGN KEY (branch_id) REFERENCES branch_master(id), constraint fk_emp_department_id FOREIGN KEY (department_id) REFERENCES emp_common_master(id), constraint fk_emp_designation_id FOREIGN KEY (designation_id) REFERENCES emp_common_master(id), constraint fk_emp_grade_id FOREIGN KEY (grade_id) REFERENCES emp_common_master(id), constraint fk_emp_bloodgroup FOREIGN KEY (bloodgroup) REFERENCES emp_common_master(id), constraint fk_emp_nationality FOREIGN KEY (nationality) REFERENCES emp_common_master(id), constraint fk_emp_religion FOREIGN KEY (religion) REFERENCES emp_common_master(id), constraint fk_emp_Social_Status FOREIGN KEY (Social_Status) REFERENCES emp_common_master(id) )")
            ' qualification and experience both reference employees(employee_id), so they must
            ' stay below the employees CREATE. sno here is a counter but is not declared as a
            ' primary key, so the table has no key.
            listQuery.Add("CREATE TABLE qualification (sno counter Not Null, employee_id number Not Null, class_id number, college_name Text (100) WITH COMPRESSION,marks_obtained number, grade_obtained Text(10) WITH COMPRESSION, passing_year Text(20) WITH COMPRESSION, constraint fk_employee_id_qualification FOREIGN KEY (employee_id) REFERENCES employees (employee_id), constraint fk_class_id FOREIGN KEY (class_id) REFERENCES emp_common_master(id)) ")
            ' experience has no key, so several previous-company rows can exist per employee_id.
            ' The constraint still rejects any employee_id that is not already in employees.
            listQuery.Add("CREATE TABLE experience ( sno counter Not Null, employee_id number Not Null,previous_company Text(100) WITH COMPRESSION, designation Text(100) WITH COMPRESSION, total_exp double, annual_salary number, reason_resign Text(100) WITH COMPRESSION, constraint fk_employee_id_exp FOREIGN KEY (employee_id) REFERENCES employees(employee_id))")
            'end employee

            listQuery.Add("CREATE TABLE secondweeklyoff_tra (sno counter Not Null,	date_apply datetime, category_id number, weeklyoff_status Text (30) WITH COMPRESSION, day_status Text (20) WITH COMPRESSION, weekday_no number ) ")
            ' shift_master is keyed on an id the caller supplies. It must precede shiftbreak_dtl,
            ' whose shift_id foreign key points at it.
            listQuery.Add("CREATE TABLE shift_master (id number Not Null,name Text (50) WITH COMPRESSION, disp_name Text (20) WITH COMPRESSION, shift_start datetime, shift_end datetime, shift_minute number, expected_minute number, totalbreak_no number, apply_month datetime,shift_status Text(1),halfday_end datetime,halfday_minwork number,grace_before number,grace_after number, PRIMARY KEY  (id) ) ")
            ' shiftbreak_dtl holds break rows as children of shift_master. shift_id may be null,
            ' and a null foreign key value is not checked.
            listQuery.Add("CREATE TABLE shiftbreak_dtl (sno counter Not Null, shift_id number,name Text (30) WITH COMPRESSION, start_time datetime,end_time datetime, total_minute number,	applicable_month datetime, constraint fk_shift_id FOREIGN KEY (shift_id) REFERENCES shift_master (id) ) ")
            ' grp_master_assign has no key and no constraints. grp_id and master_id are bare
            ' numbers, and the schema does not stop duplicate assignments.
            listQuery.Add("CREATE TABLE grp_master_assign (grp_id number, master_id number,	tag_type Text (30) WITH COMPRESSION,applicable_month datetime ) ")
            ' roster_master requires start_date and end_date on every row. Its weekly-off, on_days
            ' and days_status columns are free text, and category_id and shift_grp_id have no
            ' foreign keys.
            listQuery.Add("CREATE TABLE roster_master (id number Not Null, name Text (30) WITH COMPRESSION,	category_id number, shift_grp_id number, pattern_type Text (20) WITH COMPRESSION,start_date datetime Not Null,end_date datetime Not Null, first_weekly_off Text(20),second_weekly_off Text(20) WITH COMPRESSION,on_days Text(20) WITH COMPRESSION,days_status Text(50) WITH COMPRESSION, PRIMARY KEY (id))  ")
            ' roster_tra links to roster_master and to a shift only through plain number columns
            ' with no foreign keys. Deleting a roster therefore leaves its rows here untouched by
            ' the database.
            listQuery.Add("CREATE TABLE roster_tra (sno counter Not Null, shift_id number,roster_id number, month_date datetime,day_status number,work_status Text (20) WITH COMPRESSION) ")
            'End- category-rule-roster

            'employee schedul
            listQuery.Add("CREATE TABLE emp_shift_schedule (sno counter Not Null,month_date datetime,employee_id number, roster_id number,shift_id number,curr_shift_id number, pre_shift_id number) ")
            'ene employee schedule

            'leave/holiday/lev group/hol group
            listQuery.Add("CREATE TABLE leavegroup_master (sno counter Not Null, id number Not Null, leave_id number, group_name Text(50) Not Null, total_alwd number, start_month datetime, carry_forward_alwd Text(3) WITH COMPRESSION,	max_carry_forward number,	negative_alwd Text(3) WITH COMPRESSION, remarks Text(200) WITH COMPRESSION,leave_back_color Text(100) WITH COMPRESSION,leave_fore_color Text(100) WITH COMPRESSION,year_start_month datetime,is_encash Text(3) WITH COMPRESSION,after_probation Text(3) WITH COMPRESSION,Auto_Credited Text(3) WITH COMPRESSION,Monthly_Credit number,Ded_Priority integer,max_negative_leave number,Gender Text(6) WITH COMPRESSION,DocReqDay integer,LapseInMonth integer,MaxContinue integer,MaxAlwdMonthly number,JoinDate datetime,LeftDate datetime,ReqAlwd Text(3) WITH COMPRESSION,IsTlAllocate Text(3) WITH COMPRESSION,MaxEnCash integer,IsVisible Text(3) WITH COMPRESSION,AdjustNegative Text(3) WITH COMPRESSION,ReqPriorLeave integer,CompEmp_Alwd Text(3) WITH COMPRESSION,MaxEnCash_InYear number,BackupEmp_Req Text(3) WITH COMPRESSION,bal_aftr_encash number,ReqDays_InCmny number,constraint fk_leave_id FOREIGN KEY (leave_id) REFERENCES emp_common_master (id))")
            ' holiday_master must be created before holidaygroup_master, whose holiday_id foreign
            ' key names it. holiday_date may be null, while name and category may not.
            listQuery.Add("CREATE TABLE holiday_master (id number Not Null, name Text(50) Not Null, holiday_date datetime, category Text(30) Not Null,remarks memo, PRIMARY KEY(id)  )  ")
            ' id has no unique constraint here, because the key-less counter sno is the only
            ' per-row number. A group can therefore span several rows, one per holiday_id.
            listQuery.Add("CREATE TABLE holidaygroup_master (sno counter Not Null,id number Not Null, holiday_id number,group_name Text(50) Not Null,remarks Text(200) WITH COMPRESSION,constraint fk_holiday_id FOREIGN KEY (holiday_id) REFERENCES holiday_master (id) ) ")

            'Leave_Application
            listQuery.Add("CREATE TABLE emp_leave_entry(id integer Not Null,employee_id number Not Null,leave_id integer Not Null,leave_from datetime,leave_till datetime,leave_status Text(20) WITH COMPRESSION,taken double,is_approved Text(3) WITH COMPRESSION,approval_id number,reason memo,remarks memo,leave_group integer,start_time datetime,end_time datetime,tag_type Text(30) with compression,for_month integer,for_year integer,Tran_id integer,App_Type Text(30) with compression,backup_emp integer,PRIMARY KEY (id), constraint fk_approval_id FOREIGN KEY (approval_id) REFERENCES emp_common_master(id))")
            ' emp_leave has no key, so the schema does not stop two balance rows for the same
            ' employee_id, leave_id and for_year. The double columns keep fractional balances such
            ' as 0.5 as written.
            listQuery.Add("CREATE TABLE emp_leave(employee_id integer Not Null,leave_group integer,leave_id integer Not Null,opening double,balance double,carry_forward double,for_year datetime,Previous_Balance double,Already_Availed double)")

            ' Devices 
            listQuery.Add("CREATE TABLE Device_info(Dev_Id number Not Null, Dev_Code Text(50) Not Null,Dev_Name Text(150) Not Null, Dev_SortName Text(80) WITH COMPRESSION, Dev_Location Text(150) WITH COMPRESSION, Dev_Direction Text(20) WITH COMPRESSION, Dev_ConType Text(30) WITH COMPRESSION, Dev_Type Text(30) WITH COMPRESSION,Dev_Ip Text(30) WITH COMPRESSION,Dev_PortNum number,Dev_BaudRate number,Dev_Pwd number,Dev_ComPort number,Dev_LastLogDown datetime,Dev_WorkingStat Text(30) Not Null,Comp_id number,[Product] Text (50) WITH COMPRESSION NOT NULL,[server_ip] Text(30) WITH COMPRESSION,UniqueId Text(50) WITH COMPRESSION,dev_sno Text(50) WITH COMPRESSION,dev_for Text(50) WITH COMPRESSION,Brand Text(100) WITH COMPRESSION,BIndex	integer,IsCloud	YesNo, constraint PK_Device_info PRIMARY KEY (Dev_Id )) ")
            ' Device_Log keys on sno, a plain number and not a counter, so each insert must supply
            ' an unused sno. Apl_userid and Dev_serial are required on every row.
            listQuery.Add("CREATE TABLE Device_Log(sno number Not Null,Dev_Id number Not Null,Att_BeginDownRecDate datetime,Dev_LogDate datetime,Dev_LogDirection Text(30) WITH COMPRESSION,User_Operation Text(50) WITH COMPRESSION,Apl_userid number Not Null,Dev_serial Text(100) Not Null,comp_id number, constraint PK_Device_Log PRIMARY KEY  (sno )) ")
            ' Mst_DailyAttRec and Tran_DailyAttRec (further down) have the same columns, types and
            ' nullability. An edit to one list needs the same edit in the other to keep their
            ' shapes identical.
            listQuery.Add("CREATE TABLE Mst_DailyAttRec(Punch_month datetime Not Null,Emp_id number Not Null,Card_Number Text(50) Not Null,In_Time datetime,Out_Time datetime,Tot_Min number,Att_PunchDownDate datetime,Att_PunchRecDate datetime Not Null,Dev_Id Text(50) Not Null,Dev_Location Text(50) WITH COMPRESSION, Dev_Direction Text(30) WITH COMPRESSION,Punch_RawDate datetime,Dev_Verify Text(30) WITH COMPRESSION,Punch_Tag Text(30) WITH COMPRESSION,Aprved_Tag Text(1) WITH COMPRESSION,Apl_userid number,comp_id number Not Null,I_half number,II_half number,total_minute number,work_status number,continu_work Text(1) WITH COMPRESSION,shiftgroup_id number,shift_id number,break_minute number,ot_minute number,shift_late_minute number,early_dep_minute number,apply_short_leave Text(3) WITH COMPRESSION,remarks memo,work_id number,day_status Text(30) WITH COMPRESSION) ")
            ' Mst_DevBackup has no key, and Privilige_ is the only column declared NOT NULL. FP
            ' data has both a LongBinary column and a memo column, and Face_Data is memo text.
            listQuery.Add("CREATE TABLE [Mst_DevBackup]([Device_Id] Text(50) with compression,[Enroll_No] Text(20) with compression,[EnrollName] Text(100) with compression,[Finger_No] number NULL,[Privilige_] number NOT NULL,[Password_] number NULL,[CardData] Text(50) with compression,[FP_Data_Binary] LongBinary,[FP_Data_String] memo,[Backup_Date] datetime ,[comp_id] number ,[Face_Data] memo,[User_EnbStat] number ,[User_Flag] number,[FaceLength] number)")

            ' Temp_Mst_DevBackup repeats the Mst_DevBackup column list exactly. Rows can be copied
            ' between the two column for column only while both lists stay identical.
            listQuery.Add("CREATE TABLE [Temp_Mst_DevBackup]([Device_Id] Text(50) with compression,[Enroll_No] Text(20) with compression,[EnrollName] Text(100) with compression,[Finger_No] number NULL,[Privilige_] number NOT NULL,[Password_] number NULL,[CardData] Text(50) with compression,[FP_Data_Binary] LongBinary,[FP_Data_String] memo,[Backup_Date] datetime ,[comp_id] number ,[Face_Data] memo,[User_EnbStat] number ,[User_Flag] number,[FaceLength] number)")

            ' Mst_DeviceAttRec is narrower than Tran_DeviceAttRec below. It has no tran_id,
            ' shift_id, dev_sno, att_status, antipass or Temperature, and it requires Card_Number
            ' and Apl_userid. It also declares Aprved_Tag as nchar(1) and keeps remarks as memo
            ' rather than Text(100).
            listQuery.Add("CREATE TABLE Mst_DeviceAttRec(Punch_month datetime Not Null,Emp_id number Not Null,Card_Number Text(50) Not Null,Att_PunchDownDate datetime,Att_PunchRecDate datetime Not Null,Dev_Id Text(50) Not Null,Dev_Location Text(50) WITH COMPRESSION,Dev_Direction Text(30) WITH COMPRESSION,Punch_RawDate datetime,Dev_Verify Text(30) WITH COMPRESSION,Punch_Tag Text(30) WITH COMPRESSION,Aprved_Tag nchar(1) WITH COMPRESSION,Apl_userid number Not Null,comp_id number,punch_img LongBinary ,remarks memo ) ")
            ' Same column list as Mst_DailyAttRec above, in the same order. Neither table has a
            ' key, so the schema allows repeated rows for one Emp_id and Punch_month.
            listQuery.Add("CREATE TABLE Tran_DailyAttRec(Punch_month datetime Not Null,Emp_id number Not Null,Card_Number Text(50) Not Null,In_Time datetime,Out_Time datetime,Tot_Min number,Att_PunchDownDate datetime,Att_PunchRecDate datetime Not Null,Dev_Id Text(50) Not Null,Dev_Location Text(50) WITH COMPRESSION, Dev_Direction Text(30) WITH COMPRESSION,Punch_RawDate datetime,Dev_Verify Text(30) WITH COMPRESSION,Punch_Tag Text(30) WITH COMPRESSION,Aprved_Tag Text(1) WITH COMPRESSION,Apl_userid number,comp_id number Not Null,I_half number,II_half number,total_minute number,work_status number,continu_work  Text(1) WITH COMPRESSION,shiftgroup_id number,shift_id number,break_minute number,ot_minute number,shift_late_minute number,early_dep_minute number,apply_short_leave Text(3) WITH COMPRESSION,remarks memo,work_id number,day_status Text(30) WITH COMPRESSION) ")
            ' Temperature defaults to 0.0, so an insert that leaves it out stores zero rather than
            ' null. Card_Number is optional here, unlike in Mst_DeviceAttRec.
            listQuery.Add("CREATE TABLE Tran_DeviceAttRec(Punch_month datetime Not Null,Emp_id number Not Null,Card_Number Text(50) WITH COMPRESSION,Att_PunchDownDate datetime,Att_PunchRecDate datetime Not Null, Dev_Id Text(50) Not Null,Dev_Location Text(50) WITH COMPRESSION,Dev_Direction Text(30) WITH COMPRESSION,Punch_RawDate datetime,Dev_Verify Text(30) WITH COMPRESSION,Punch_Tag Text(30) WITH COMPRESSION,Aprved_Tag Text(1) WITH COMPRESSION,Apl_userid number,comp_id number Not Null,punch_img LongBinary,remarks Text(100) WITH COMPRESSION,tran_id number,shift_id integer,dev_sno text(50) WITH COMPRESSION,att_status text(50) WITH COMPRESSION,antipass text(50) WITH COMPRESSION,Temperature double default 0.0 )")
            ' Tran_DeviceAttRec_denied copies Tran_DeviceAttRec column for column, including the
            ' Temperature default, so the same insert column list fits both tables.
            listQuery.Add("CREATE TABLE Tran_DeviceAttRec_denied(Punch_month datetime Not Null,Emp_id number Not Null,Card_Number Text(50) WITH COMPRESSION,Att_PunchDownDate datetime,Att_PunchRecDate datetime Not Null, Dev_Id Text(50) Not Null,Dev_Location Text(50) WITH COMPRESSION,Dev_Direction Text(30) WITH COMPRESSION,Punch_RawDate datetime,Dev_Verify Text(30) WITH COMPRESSION,Punch_Tag Text(30) WITH COMPRESSION,Aprved_Tag Text(1) WITH COMPRESSION,Apl_userid number,comp_id number Not Null,punch_img LongBinary,remarks Text(100) WITH COMPRESSION,tran_id number,shift_id integer,dev_sno text(50) WITH COMPRESSION,att_status text(50) WITH COMPRESSION,antipass text(50) WITH COMPRESSION,Temperature double default 0.0 )")
            'End Devices 

            'company rules
            listQuery.Add("CREATE TABLE company_rules(id number Not Null,disp_pos number Not Null,name Text(200) Not Null,value_data memo,PRIMARY KEY (id)) ")
            ' company_rules_tra has no key and no foreign keys. comp_id, rule_id and disp_pos are
            ' required. applied is a one-character text here, not the number used for applied in
            ' category_rules.
            listQuery.Add("create table company_rules_tra(sno counter Not Null,comp_id number Not Null,rule_id number Not Null,disp_pos number Not Null,applied Text(1) WITH COMPRESSION,value_data Text(30) WITH COMPRESSION) ")

            'Main Day Attendance
            listQuery.Add("CREATE TABLE FinalDay_Attendance(Att_month datetime Not Null,Emp_id number Not Null,Card_Number Text(50) Not Null,In_Time datetime,Out_Time datetime,Tot_Min number,Dev_Id Text(50) Not Null,Punch_Tag Text(30) WITH COMPRESSION,Aprved_Tag Text(1) WITH COMPRESSION,Apl_userid number,comp_id number Not Null,work_status number,continu_work Text(1) WITH COMPRESSION,shiftgroup_id number,shift_id number,break_minute number,ot_minute number,shift_late_minute number,early_dep_minute number,apply_short_leave Text(3) WITH COMPRESSION,remarks memo,work_id number,day_status Text(30) WITH COMPRESSION, I_Half number,II_Half number,calc_mode Text(20) WITH COMPRESSION ) ")

            'Salary
            listQuery.Add("CREATE TABLE allowance_master (id number Not Null,disp_pos number Not Null,name Text(50) Not Null,tag_type Text(30) Not Null,calculation_base Text(50) WITH COMPRESSION,calculation_style Text(20) WITH COMPRESSION,on_heads Text(50) WITH COMPRESSION,percentage_value double,every_month Text(3) WITH COMPRESSION,mode_of_payment Text(20) WITH COMPRESSION,show_in_ctc Text(3) WITH COMPRESSION,round_off Text(20) WITH COMPRESSION,tds_applicable Text(30) WITH COMPRESSION,pf_applicable Text(3) WITH COMPRESSION,esic_applicable Text(3) WITH COMPRESSION,taxable_applicable Text(3) WITH COMPRESSION,bonus_applicable Text(3) WITH COMPRESSION,gratuity_applicable Text(3) WITH COMPRESSION,PRIMARY KEY(id) ) ")
            ' emp_allowance_info has no month column, unlike the two tables below. alw_nature is a
            ' required one-character text, and alw_amount is a double.
            listQuery.Add("CREATE TABLE emp_allowance_info(employee_id number Not Null,alw_id number Not Null,alw_name Text(50) Not Null,alw_nature Text (1) Not Null,calc_type Text (20) WITH COMPRESSION,alw_amount  double ) ")
            ' emp_allowance_tra and emp_allowance_master share one column list, each adding
            ' month_date and alw_value to what emp_allowance_info holds. Neither has a key, so the
            ' same employee_id and alw_id can appear more than once per month_date.
            listQuery.Add("CREATE TABLE emp_allowance_tra(month_date datetime,employee_id number Not Null,alw_id number Not Null,alw_name Text(50) Not Null,alw_nature Text (1) Not Null,calc_type Text (20) WITH COMPRESSION,alw_amount double,alw_value double ) ")
            listQuery.Add("CREATE TABLE emp_allowance_master(month_date datetime,employee_id number Not Null,alw_id number Not Null,alw_name Text(50) Not Null,alw_nature Text (1) Not Null,calc_type Text (20) WITH COMPRESSION,alw_amount double,alw_value double ) ")

            ' emp_working_tra and emp_working_master are defined identically. Every total is a
            ' double, so fractional day counts are kept, and calc_mode holds at most ten
            ' characters.
            listQuery.Add("CREATE TABLE emp_working_tra (month_date datetime,employee_id number,tot_absent double,tot_present double,tot_leave double,tot_holiday double,tot_att_days double,tot_weeklyoff double,tot_ot double,tot_minute double,total_od double,extra_days double,encash_days double,calc_mode Text(10) with compression ) ")
            ' No column in this table is required, so a row can be inserted with only month_date
            ' and employee_id filled.
            listQuery.Add("CREATE TABLE emp_working_master (month_date datetime,employee_id number,tot_absent double,tot_present double,tot_leave double,tot_holiday double,tot_att_days double,tot_weeklyoff double,tot_ot double,tot_minute double,total_od double,extra_days double,encash_days double,calc_mode Text(10) with compression ) ")

            ' tbl_image requires emp_id, img_data and img_tag on every row. img_data is a
            ' LongBinary column, and img_sno is a counter that is not declared as a key.
            listQuery.Add("CREATE TABLE tbl_image (img_sno counter Not Null ,emp_id number Not Null,img_data LongBinary Not Null,img_tag Text(20) Not Null,Remarks Text(100) WITH COMPRESSION)  ")
            'user role access
            listQuery.Add("CREATE TABLE Form_Master(sno number,id number,displayname Text(100),frmName Text(100),module_id number,moduletype Text(50),modulectrname Text(100),type Text(50),childctrname Text(100),remarks memo) ")
            ' Form_Control_Master links controls to forms only through the formID number, with no
            ' foreign key. Form_Master rows can therefore be removed without the database touching
            ' these rows.
            listQuery.Add("CREATE TABLE Form_Control_Master (sno number,formID number,controlID number,displayname Text(50),ctrName Text(50),ctrType Text(50),actionon Text(50),remarks memo) ")
            ' user_access_master has no key, so the schema allows more than one value_data row for
            ' the same userid, formID and controlID. value_data holds a single character.
            listQuery.Add("CREATE TABLE user_access_master(sno number,id number,userid number,username Text(50),formID number,controlID number,value_data Text(1),remarks memo) ")
            ' role_user_relation pairs roleid with userid. The counter sno is the only column
            ' guaranteed to be filled.
            listQuery.Add("CREATE TABLE role_user_relation(sno counter Not Null,roleid number,userid number) ")
            ' user_app_permission puts no constraint on master_id, so master_tag is stored beside
            ' it as free text of up to 50 characters.
            listQuery.Add("CREATE TABLE user_app_permission(sno  counter Not Null,userid number,master_id number,master_tag Text(50) WITH COMPRESSION)")
            'Approval 
            listQuery.Add("CREATE TABLE tbl_ApprovelMaster(sno counter  Not Null,emp_userid number Not Null,userName Text(100) WITH COMPRESSION,[Tag_Type] Text(1) WITH COMPRESSION,[User_Type] Text(1) WITH COMPRESSION,[Role_Type] Text(1) WITH COMPRESSION ) ")

            'Report  _createapplay master
            listQuery.Add("Create Table  ReportGroupEmpRelation ( sno number, id    number, name text,shortname text,emp_id number)")
            ' tbl_team, like ReportGroupEmpRelation just above, declares text columns with no
            ' length, unlike the sized Text(n) columns elsewhere. Neither table has a key or a
            ' counter.
            listQuery.Add("Create Table  tbl_team(sno number, emp_id number, app_id    number, Tag_type text,user_type text)")
            ' Template_Master has both a counter sno and a separate id primary key. Callers supply
            ' id themselves, while Access numbers sno.
            listQuery.Add("CREATE TABLE Template_Master([sno] counter Not Null,[id] number PRIMARY KEY Not Null,[name] Text(50) WITH COMPRESSION Not Null,[from_date] datetime,[to_date] datetime,[template_details] memo,[remarks] text WITH COMPRESSION ) ")
            'configuration
            listQuery.Add("CREATE TABLE EmailSetup([sno] counter Not Null,[id] number Primary Key Not Null,[sender] Text(40) WITH COMPRESSION,[mformat] Text(2) WITH COMPRESSION,[host] Text(100) WITH COMPRESSION,[username] Text(100) WITH COMPRESSION,[password] Text(100) WITH COMPRESSION,[fromAdress] Text(125) WITH COMPRESSION,[smtp_server] Text(200) WITH COMPRESSION,[smtp_port] number,[is_default] Text(3) WITH COMPRESSION) ")
            ' scheduler_master requires short_name, name, type and time_ on every row. The
            ' trailing underscore keeps time_ distinct from the word time.
            listQuery.Add("CREATE TABLE scheduler_master([sno] counter Not Null,[id] number Not Null,[short_name] Text(50) Not Null,[name] Text(100) Not Null,[type] Text(50) Not Null,[time_] datetime Not Null )")

            ' ReportGroupMain has no key. reportconfig_id and empconfig_id are bare numbers with
            ' no foreign key behind them.
            listQuery.Add("CREATE TABLE ReportGroupMain([id] number Not Null,[name] Text(50) WITH COMPRESSION,[shortname] Text(50) WITH COMPRESSION,[reportconfig_id] number,[empconfig_id] number,[withdate] datetime,[tag_type] Text(50) WITH COMPRESSION)")
            ' ReportGroupEmpTra ties an emp_id to a report group through the required
            ' report_groupid, with optional fromdate and todate bounds.
            listQuery.Add("CREATE TABLE ReportGroupEmpTra([sno] counter Not Null,[report_groupid] number Not Null,	[emp_id] number,[fromdate] datetime ,[todate] datetime,[tag] Text(50) WITH COMPRESSION,[status] number) ")
            ' Report_Group_Tra stores its filter settings (filterby, leavetype, groupby,
            ' attdevice, punchstatus, punchfrom, selectedemp, dtfilter) as memo text. Its daily,
            ' weekly, monthly and yearly columns are numbers, the same shape as in Report_Master.
            listQuery.Add("CREATE TABLE Report_Group_Tra([sno] counter Not Null,[report_groupid] number Not Null,[name] Text(50) WITH COMPRESSION,[shortname] Text(50) WITH COMPRESSION,[report_id] number Not Null,[daily] number,[weekly] number,[monthly] number,[yearly] number,[filterby] memo,[leavetype] memo,[groupby] memo,[attdevice] memo,[punchstatus] memo,[punchfrom] memo,[selectedemp] memo,[weekdayno] number,[dtfilter] memo,[caller] number,[tag_type] Text(50) WITH COMPRESSION)")
            ' tbl_TemplateConfig keys on a supplied id. It requires both name and short_name, each
            ' capped at 40 characters.
            listQuery.Add("CREATE TABLE tbl_TemplateConfig([sno] counter  Not Null,[id] number primary key Not Null,[name] Text(40) WITH COMPRESSION Not Null,[short_name] Text(40) WITH COMPRESSION Not Null,[Process_name] Text(40) WITH COMPRESSION,[Template_tag] Text(40) WITH COMPRESSION,[Process_tag] Text(40) WITH COMPRESSION,[mailheader] memo,[remarks] Text(200) WITH COMPRESSION )")
            ' tbl_sms_api has no primary key even though id is required, so two rows may share an
            ' id. api and message are memo columns with no length cap.
            listQuery.Add("CREATE TABLE tbl_sms_api([sno] counter Not Null,[id] number Not Null,[name] Text(50) WITH COMPRESSION ,[short_name] Text(30)WITH COMPRESSION ,[api] memo,[message] memo,[remarks] Text(200) WITH COMPRESSION)")

            ' tbl_TemplateField_Master holds only a counter and two optional text columns.
            listQuery.Add("CREATE TABLE tbl_TemplateField_Master([sno] counter Not Null,[fieldname] Text(50) WITH COMPRESSION,[tagtype] Text(50) WITH COMPRESSION)")
            ' tbl_ReportTemplate keys on template_id. tbl_ReportTemplateTransaction, created
            ' further down, refers to it only through a plain template_id number with no foreign
            ' key.
            listQuery.Add("CREATE TABLE tbl_ReportTemplate([sno] counter Not Null,[template_id] number primary key Not Null,[Name] Text(100) WITH COMPRESSION,[SortName] Text(50) WITH COMPRESSION,[Report_type] Text(50) WITH COMPRESSION,[Remarks] Text(200) WITH COMPRESSION,[Header] Text(100) WITH COMPRESSION,[Subheader] Text(200) WITH COMPRESSION  ) ")

            'Log Detail
            listQuery.Add("CREATE TABLE tbl_log_detail([sno]counter Not Null,[tran_id] number Not Null,[user_id] number Not Null,[tran_type] Text(100) WITH COMPRESSION Not Null,[button_name] Text(50) WITH COMPRESSION Not Null,	[form_name] Text(100) WITH COMPRESSION Not Null,[tran_date] datetime not null,[status] Text(100) WITH COMPRESSION ,[exception] memo WITH COMPRESSION,[computer_name] Text(100) WITH COMPRESSION,[cpu_id] memo ,[master_id] number) ")

            ' tbl_log_detail_tran stores field_set, curr_set_value and prev_set_value as memo
            ' text. It links to tbl_log_detail only through the required tran_id number.
            listQuery.Add("CREATE TABLE tbl_log_detail_tran([sno] counter Not Null,[tran_id] number Not Null,[field_set] memo,[curr_set_value] memo,[prev_set_value] memo,[sub_master_id] number)")

            ' tbl_smsapi_tran links to tbl_sms_api only through the required mst_id number.
            ' is_fixed is a three-character text flag.
            listQuery.Add("CREATE TABLE tbl_smsapi_tran([sno] counter NOT NULL,[mst_id] number NOT NULL,[field_name] Text(50)  WITH COMPRESSION,	[field_value] Text(50)  WITH COMPRESSION,[is_fixed] Text(3)  WITH COMPRESSION,[tag] Text(50)  WITH COMPRESSION ) ")

            ' Report_Master is created before its six seed inserts below, because rows can only be
            ' added once the table exists. sno is left out of those inserts and Access fills it as
            ' a counter.
            listQuery.Add("CREATE TABLE Report_Master([sno] counter NOT NULL,[id] number NOT NULL,[header_id] number NULL,	[report_name] text  WITH COMPRESSION,[header] text  WITH COMPRESSION,[caller_id] number NULL,[daily] number NULL,[weekly] number NULL,[monthly] number NULL,[yearly] number NULL )")
            ' The reports a schedule can name: the top row (header_id 0) of frmReportScheduler's tree,
            ' then the attendance report callers, caller_id being the caller number they open with.
            Dim strReportMaster As String = "insert into Report_Master (id,header_id,report_name,header,caller_id,daily,weekly,monthly,yearly) values "
            ' Every seeded row sets daily, weekly, monthly and yearly all to 1.
            listQuery.Add(strReportMaster & "(0,0,'All Reports','All Reports',0,1,1,1,1)")
            ' Rows with id 1 to 5 all carry header_id 1 and header 'Attendance Report'. Row 1 uses
            ' its own id as its header_id.
            listQuery.Add(strReportMaster & "(1,1,'Daily Attendance Report','Attendance Report',0,1,1,1,1)")
            listQuery.Add(strReportMaster & "(2,1,'Monthly Attendance Report','Attendance Report',6,1,1,1,1)")
            listQuery.Add(strReportMaster & "(3,1,'Employee Leave Report','Attendance Report',8,1,1,1,1)")
            listQuery.Add(strReportMaster & "(4,1,'Employee On-Duty Report','Attendance Report',9,1,1,1,1)")
            listQuery.Add(strReportMaster & "(5,1,'Employee Scheduler Report','Attendance Report',10,1,1,1,1)")
            ' tbl_FaceBackup requires Card_No and keys on a supplied id. Temp_tbl_FaceBackup below
            ' keeps only Dev_Code, Card_No, Face_Data and Backup_Date, with no key and nothing
            ' required.
            listQuery.Add("CREATE TABLE tbl_FaceBackup([Sno]  counter NOT NULL,[id] number primary key NOT NULL,[Dev_Code] Text(50) with compression,[Card_No] Text(50) with compression NOT NULL,[Face_Data] memo,[Backup_Date] datetime NULL ) ")
            listQuery.Add("CREATE TABLE Temp_tbl_FaceBackup([Dev_Code] Text(50) with compression,[Card_No] Text(50) with compression,	[Face_Data] memo,[Backup_Date] datetime ) ")

            ' App_Config follows the id, disp_pos, applied, name, value_data layout of the rule
            ' tables. It stores name and value_data as memo and declares no key.
            listQuery.Add("CREATE TABLE  App_Config([id] number NOT NULL,[disp_pos] number NOT NULL,[applied] number NOT NULL,[name] memo NOT NULL,[value_data] memo NULL)")
            ' tbl_ReportTemplateTransaction holds FieldName and display_name pairs for a required
            ' template_id, numbered by the counter sno.
            listQuery.Add("CREATE TABLE tbl_ReportTemplateTransaction([sno] counter NOT NULL,[template_id] number NOT NULL,	[FieldName] Text(100) with compression,[display_name] Text(100) with compression) ")
            ' leavegroup_master_rules has every column optional apart from the counter. Rules are
            ' tied to a leave_group and leave_id only by number.
            listQuery.Add("CREATE TABLE leavegroup_master_rules([sno] counter NOT NULL,[rule_id] number,[applied] number,[leave_group] number,[applicable_date] datetime,[leave_id] number,[time_value] number,[rule_name] memo,[leave_value] number)")

            'Popup_Config 
            listQuery.Add("CREATE TABLE Calc_Month (id Integer PRIMARY KEY Not Null,att_month datetime Not Null,IsCalcMonth YesNo Not Null,cdate datetime,cuser Integer,mdate datetime,muser Integer,IsCalcSalary YesNo not null)")
            ' tbl_fkdevice_status keys on the text device_id, so there is at most one status row
            ' per device_id. A second insert for the same device is rejected, and the existing row
            ' has to be updated instead.
            listQuery.Add("CREATE TABLE tbl_fkdevice_status(device_id text(50) primary key,device_name text(150),connected number,last_update_time datetime,last_update_fk_time datetime,device_info text(100),dev_sno text(50))")
            ' del_time defaults to now(), so an insert that omits it records the moment of the
            ' insert.
            listQuery.Add("CREATE TABLE devlog_deleted(sno counter Not Null,dev_id Number,dev_code text(50),dev_sno text(50),rec_count Number,del_by Number,del_time datetime default now() )")
            ' Popup_Config requires msg_name and keys on id. value_data defaults to 0 when an
            ' insert leaves it out.
            listQuery.Add("CREATE TABLE Popup_Config (id number primary key NOT NULL,disp_pos number NOT NULL,applied number NOT NULL,msg_name text(200) NOT NULL,value_data number default 0)")
            ' paygroup_master keys on the counter sno, so id can repeat across rows, for example
            ' once per alw_id. is_calday, is_fixed and is_active are YesNo columns.
            listQuery.Add("CREATE TABLE paygroup_master (sno counter Not Null,id number Not Null,grp_name Text(50) WITH COMPRESSION,app_date datetime,alw_id integer,amount integer,is_calday YesNo,is_fixed YesNo,fixed_days integer,remarks Text(200) WITH COMPRESSION,is_active YesNo,cdate datetime,mdate datetime,cuser integer,muser integer)")
            ' LeaveTypeTag has no key, and its id is an optional integer.
            listQuery.Add("Create table LeaveTypeTag(id integer,leave_type Text(50) with compression,disp_name Text(50) with compression,pay_status Text(50) with compression,remarks Text(250) with compression)")

            ' compoff_rules has no key. applied here is a YesNo column, not the number flag used
            ' in category_rules.
            listQuery.Add("create table compoff_rules (rule_id integer,rule_Name Text (100) WITH COMPRESSION,rule_Value integer,applied YesNo,disp_pos integer)")
            ' compoff_rules_tra adds leavegroup_id, applicable_date, Modify_Date, Modify_Id and
            ' Group_ApplicableMonth to the compoff_rules columns. Access accepts int as another
            ' name for integer.
            listQuery.Add("create table compoff_rules_tra (Sno counter Not Null,rule_id integer,rule_Name Text (100) WITH COMPRESSION,rule_Value integer,leavegroup_id integer,applied YesNo,applicable_date datetime,Modify_Date datetime,Modify_Id int,Group_ApplicableMonth datetime,disp_pos int)")
            ' emp_compoffdays stores Tot_Min and ot_minute as integers, unlike the number minute
            ' columns of the attendance tables. Is_used is a YesNo flag, with Taken_date and
            ' Tran_id beside it.
            listQuery.Add("create table emp_compoffdays (Sno counter Not Null,Att_month datetime,Emp_id integer,In_Time datetime,Out_Time datetime,Tot_Min integer,ot_minute integer,work_id integer,day_status Text (20) WITH COMPRESSION,Is_used YesNo,Taken_date datetime,Tran_id integer,agnst_tag Text (30) WITH COMPRESSION,Taken_As Text (30) WITH COMPRESSION)")
            ' leave_encash_entry names its counter sno_id rather than sno. encash_days is a
            ' double, so fractional days can be stored.
            listQuery.Add("create table leave_encash_entry (sno_id counter Not Null,att_month datetime,emp_id integer,leave_group integer,leave_id integer,for_year datetime,encash_days double,remarks Text(200) with compression,cdate datetime,cuser integer,mdate datetime,muser integer,approval_id integer,Leave_Tag Text(50) with compression,tran_id integer)")
            ' bank_master declares no key and no foreign keys. Its country_id, state_id and
            ' city_id are therefore not checked against country_state_city, as branch_master's
            ' are.
            listQuery.Add("create table bank_master (id integer,bank_name Text(100) with compression,disp_name Text(100) with compression,ifsc_code Text(50) with compression,account_no Text(100) with compression,bank_add Text(200) with compression,country_id integer,state_id integer,city_id integer,pin_code Text(20) with compression,bank_phone_no Text(50) with compression,bank_email Text(50) with compression,bank_website Text(100) with compression,contact_name Text(100) with compression,contact_add Text(200) with compression,contact_mobile_no Text(50) with compression,contact_email Text(50) with compression,remarks Text(200) with compression,is_active YesNo,cdate datetime,mdate datetime,cuser integer,muser integer)")
            ' The counter sno is not declared Not Null, unlike the other counters, but Access
            ' still fills it on every insert. employee_id and holiday_id are required.
            listQuery.Add("CREATE TABLE SpecialHolidayEntry(sno counter,employee_id integer NOT NULL,holiday_id integer NOT NULL,is_approved text(6) with compression,approval_id integer,remarks text(200) with compression,Tran_id integer,request_date datetime,approved_date datetime)")

            ' The list goes back in the order built above, seed inserts included. Each call
            ' returns a new list, so changes a caller makes to it do not affect later calls.
            Return listQuery
    End Function


#End Region

End Module
