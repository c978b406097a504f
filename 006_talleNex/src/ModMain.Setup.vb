Imports System.Text.RegularExpressions
Imports BCLWorkforce

''' <summary>
''' Database set-up that frmDdConfig and TimeMain1 call: the default data of a new Access database,
''' the tables of a new SQL Server database or Oracle schema, and the release upgrades of SQL
''' Server. SQL Server and Oracle get the same tables as Access (AccessTableQueries), in their own
''' column types, and the default data of Default_Data_Creation_SQL and _Oracle.
''' </summary>
Partial Module ModMain

    ''' <summary>
    ''' The default rows of a new Access database, the same as Default_Data_Creation_SQL writes on
    ''' SQL Server, in one transaction. Columns and tables that the Access schema does not have
    ''' (formula_id and the like of allowance_master, mstformula_tra, pf_setting, esic_config,
    ''' bonus_setting) are left out; value is value_data there. A failure is shown by
    ''' Insert_Multiple_Tran and leaves the tables empty.
    ''' </summary>
    Public Sub Default_Data_Creation_Access(Optional ByVal strDbType As String = "ACCESS")
        ' An exception while the list is built, or one that Insert_Multiple_Tran lets through,
        ' ends here in a message box, and no statement reaches the database because the whole
        ' batch is sent only at the end of the Try block.
        Try
            ' The statements are collected in order and run together. The order matters in two
            ' places: allowance_master must be filled before the paygroup_master INSERT ... SELECT
            ' reads it, and category_master before the category_master_tra copy. Ids are written
            ' explicitly everywhere, so the rows can point at one another by fixed numbers.
            Dim listQuery As New ArrayList
            ' Company id 1 is the one the other default rows name through their company columns,
            ' such as Comp_id of the device and comp_id of company_rules_tra.
            listQuery.Add("insert into company_detail (id,code,company_nm,user_id,addressl1,phone_no,email_id,comp_tag) values (1,'0001','Demo Company',1,'','','','No')")
            ' Date() is the Access function for today's date, so Dev_LastLogDown and similar
            ' columns get the day the database is created; False is an Access boolean literal,
            ' written unquoted.
            listQuery.Add("insert into Device_Info (Dev_Id,Dev_Code,Dev_Name,Dev_SortName,Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,Comp_id,Product,server_ip,UniqueId,dev_sno,dev_for,Brand,BIndex,IsCloud) values (1,1,'Attendance','Attendance',1,'IN/OUT','NETWORK','Finger','192.168.1.250',5005,0,0,0,Date(),'ONLINE',1,'SY-150','','','','Attendance','CalviTra',1,False)")

            ' LeaveTypeTag ids 1 to 15 are the fixed leave kinds. The LEAVETYPE rows of
            ' emp_common_master below link to them through leave_tag_id, so these ids must not be
            ' renumbered without changing those links too.
            Dim strLeavetypetag As String = "insert into LeaveTypeTag ([id],[leave_type],[disp_name],[pay_status],[remarks]) values "
            listQuery.Add(strLeavetypetag & "(1,'Casual Leave','CL','Paid','')")
            listQuery.Add(strLeavetypetag & "(2,'Earned Leaves','EL','Paid','')")
            listQuery.Add(strLeavetypetag & "(3,'Sick Leave','SL','Paid','')")
            listQuery.Add(strLeavetypetag & "(4,'Leave without pay','LWP','Un-Paid','')")
            listQuery.Add(strLeavetypetag & "(5,'Compensatory off','COFF','Paid-Conditional','')")
            listQuery.Add(strLeavetypetag & "(6,'Short Leave','ShortL','Paid','')")
            listQuery.Add(strLeavetypetag & "(7,'Half Pay Leave','HPL','Halfday Paid','')")
            listQuery.Add(strLeavetypetag & "(8,'Maternity Leave','ML','Paid','')")
            listQuery.Add(strLeavetypetag & "(9,'Paternity leave','PL','Paid','')")
            listQuery.Add(strLeavetypetag & "(10,'Special Casual Leave','SCL','Paid','')")
            listQuery.Add(strLeavetypetag & "(11,'Special Leave','SL','Paid','')")
            listQuery.Add(strLeavetypetag & "(12,'Optional Leave','OL','Paid','')")
            listQuery.Add(strLeavetypetag & "(13,'Privilege leave','PL','Paid','')")
            listQuery.Add(strLeavetypetag & "(14,'Medical Leave','ML','Paid','')")
            listQuery.Add(strLeavetypetag & "(15,'Other leaves','OL','Paid','')")

            ' emp_common_master holds many lookup lists in one table, told apart by tag_type. The
            ' ids are unique across all tags, not per tag, which is why they run on from one list
            ' to the next: 1 to 31, plus 1001 to 1007 and 1010.
            Dim strEmpCommonMaster As String = "insert into emp_common_master (id,name,tag_type,remarks) values "
            listQuery.Add(strEmpCommonMaster & "(1,'Default Dept.','DEPARTMENT','')")
            listQuery.Add(strEmpCommonMaster & "(2,'Default Desig.','DESIGNATION','')")
            listQuery.Add(strEmpCommonMaster & "(3,'Default Grade','GRADE','')")
            listQuery.Add(strEmpCommonMaster & "(4,'Hindu','RELIGION','')")
            listQuery.Add(strEmpCommonMaster & "(5,'Muslim','RELIGION','')")
            listQuery.Add(strEmpCommonMaster & "(6,'Sikh','RELIGION','')")
            listQuery.Add(strEmpCommonMaster & "(7,'Christian','RELIGION','')")
            listQuery.Add(strEmpCommonMaster & "(8,'Indian','NATIONALITY','')")
            listQuery.Add(strEmpCommonMaster & "(9,'American','NATIONALITY','')")
            listQuery.Add(strEmpCommonMaster & "(10,'Chinese','NATIONALITY','')")
            listQuery.Add(strEmpCommonMaster & "(11,'General','SOCIALSTATUS','')")
            listQuery.Add(strEmpCommonMaster & "(12,'OBC','SOCIALSTATUS','')")
            listQuery.Add(strEmpCommonMaster & "(13,'SC','SOCIALSTATUS','')")
            listQuery.Add(strEmpCommonMaster & "(14,'ST','SOCIALSTATUS','')")
            listQuery.Add(strEmpCommonMaster & "(15,'O+','BLOODGROUP','')")
            listQuery.Add(strEmpCommonMaster & "(16,'O-','BLOODGROUP','')")
            listQuery.Add(strEmpCommonMaster & "(17,'AB+','BLOODGROUP','')")
            listQuery.Add(strEmpCommonMaster & "(18,'BA','QUALIFICATION','')")
            listQuery.Add(strEmpCommonMaster & "(19,'MA','QUALIFICATION','')")
            ' Id 24 is another BLOODGROUP row, added after the QUALIFICATION rows; the tag, not
            ' the position of the id, places it in its list.
            listQuery.Add(strEmpCommonMaster & "(24,'B+','BLOODGROUP','')")
            ' Id 25 is the shift group that grp_master_assign further down refers to with grp_id
            ' 25.
            listQuery.Add("insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (25,'Shift Grp','Shift Grp','ShiftGroup','')")

            ' This prefix adds leave_tag_id, the LeaveTypeTag id of each leave: 1 Casual, 2
            ' Earned, 3 Sick, 15 Other and 5 Compensatory off.
            Dim strEmpCommonMaster2 As String = "insert into emp_common_master (id,name,disp_name,tag_type,remarks,leave_tag_id) values "
            listQuery.Add(strEmpCommonMaster2 & "(20,'Casual Leave','CL','LEAVETYPE','',1)")
            listQuery.Add(strEmpCommonMaster2 & "(21,'Earned Leave','EL','LEAVETYPE','',2)")
            listQuery.Add(strEmpCommonMaster2 & "(22,'Sick Leave','SL','LEAVETYPE','',3)")
            listQuery.Add(strEmpCommonMaster2 & "(23,'Other Leave','Other Leave','LEAVETYPE','',15)")
            ' The comp-off leave takes id 1010, outside the 1 to 31 run, and links to LeaveTypeTag
            ' 5, Compensatory off.
            listQuery.Add(strEmpCommonMaster2 & "(1010,'Comp-off','Comp-off','LEAVETYPE','',5)")

            ' This prefix has no remarks column, so the DAYSTATUS rows 1001 to 1007 leave remarks
            ' to the table default.
            Dim strEmpCommonMaster3 As String = "insert into emp_common_master (id,name,disp_name,tag_type) values "
            listQuery.Add(strEmpCommonMaster3 & "(1001,'Weekly off-I','WO-I','DAYSTATUS')")
            listQuery.Add(strEmpCommonMaster3 & "(1002,'Weekly off-II','WO-II','DAYSTATUS')")
            listQuery.Add(strEmpCommonMaster3 & "(1003,'Holiday','H','DAYSTATUS')")
            listQuery.Add(strEmpCommonMaster3 & "(1004,'Absent','A','DAYSTATUS')")
            listQuery.Add(strEmpCommonMaster3 & "(1005,'Present','P','DAYSTATUS')")
            listQuery.Add(strEmpCommonMaster3 & "(1006,'On Duty','OD','DAYSTATUS')")
            listQuery.Add(strEmpCommonMaster3 & "(1007,'Not Applicable','NA','DAYSTATUS')")
            ' The first prefix is reused here, so the RELATIONSHIP rows 26 to 29 get no disp_name,
            ' unlike the LOANTYPE rows 30 and 31 after them.
            listQuery.Add(strEmpCommonMaster & "(26,'Father','RELATIONSHIP','')")
            listQuery.Add(strEmpCommonMaster & "(27,'Mother','RELATIONSHIP','')")
            listQuery.Add(strEmpCommonMaster & "(28,'Husband','RELATIONSHIP','')")
            listQuery.Add(strEmpCommonMaster & "(29,'Wife','RELATIONSHIP','')")
            listQuery.Add("insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (30,'Personal Loan','PL','LOANTYPE','')")
            listQuery.Add("insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (31,'Home Loan','HL','LOANTYPE','')")
            ' Leave group 1 gets two leave rows, which share id 1 and differ in leave_id. This row
            ' is emp_common_master 20, Casual Leave: 12 days a year with 1 credited each month, 12
            ' × 1 = 12. DateSerial(Year(Date()),1,1) is 1 January of the current year.
            listQuery.Add("insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,leave_back_color,leave_fore_color,year_start_month,is_encash,after_probation,Auto_Credited,Monthly_Credit,Ded_Priority,max_negative_leave,Gender,DocReqDay,LapseInMonth,MaxContinue,MaxAlwdMonthly,JoinDate,LeftDate,ReqAlwd,IsTlAllocate,MaxEnCash,IsVisible,AdjustNegative,ReqPriorLeave,CompEmp_Alwd,MaxEnCash_InYear,BackupEmp_Req,bal_aftr_encash) values (1,20,'Leave Grp',12,DateSerial(Year(Date()),1,1),'No',0,'No','','#FFFFFF','#000000',#1900-01-01#,'No','No','Yes',1,0,0,'Both',0,0,0,0,#1900-01-01#,#1900-01-01#,'No','No',0,'No','Yes',0,'Yes',0,'Yes',0)")
            ' The second row of group 1 is leave_id 21, Earned Leave, with 15 days a year at 1.25
            ' a month; 1.25 × 12 = 15, which matches total_alwd.
            listQuery.Add("insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,leave_back_color,leave_fore_color,year_start_month,is_encash,after_probation,Auto_Credited,Monthly_Credit,Ded_Priority,max_negative_leave,Gender,DocReqDay,LapseInMonth,MaxContinue,MaxAlwdMonthly,JoinDate,LeftDate,ReqAlwd,IsTlAllocate,MaxEnCash,IsVisible,AdjustNegative,ReqPriorLeave,CompEmp_Alwd,MaxEnCash_InYear,BackupEmp_Req,bal_aftr_encash) values (1,21,'Leave Grp',15,DateSerial(Year(Date()),1,1),'No',0,'No','','#FFFFFF','#000000',#1900-01-01#,'No','No','Yes',1.25,0,0,'Both',0,0,0,0,#1900-01-01#,#1900-01-01#,'No','No',0,'No','Yes',0,'Yes',0,'Yes',0)")
            ' The two late-coming rules of leave group 1 start on 1 January of the current year
            ' and are written with applied 0 and no leave or time value.
            listQuery.Add("insert into leavegroup_master_rules (rule_id,applied,leave_group,applicable_date,leave_id,time_value,rule_name) values (1,0,1,DateSerial(Year(Date()),1,1),0,0,'If Person is continous late, Deduct Half Leave')")
            listQuery.Add("insert into leavegroup_master_rules (rule_id,applied,leave_group,applicable_date,leave_id,time_value,rule_name) values (2,0,1,DateSerial(Year(Date()),1,1),0,0,'If Person is continous late, Deduct Full Leave')")

            ' The rows form a tree through parent_id. Every state has parent 39, the INDIA row,
            ' which itself has parent 0. The two cities have parent 9, DELHI. Row -1, named
            ' 'Select', is its own parent.
            Dim strCountryStateCity As String = "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values "
            listQuery.Add(strCountryStateCity & "(-1,'Select',-1,'','','','')")
            listQuery.Add(strCountryStateCity & "(1,'Andaman & Nicobar Islands',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(2,'ANDHRA PRADESH',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(3,'ARUNACHAL PRADESH',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(4,'ASSAM',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(5,'BIHAR',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(6,'CHANDIGARH',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(7,'DADRA & NAGAR HAVELI',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(8,'DAMAN & DIU',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(9,'DELHI',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(10,'GOA',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(11,'GUJARAT',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(12,'HARYANA',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(13,'HIMACHAL PRADESH',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(14,'JAMMU & KASHMIR',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(15,'KARNATAKA',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(16,'KERALA',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(17,'LAKSHADWEEP',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(18,'MADHYA PRADESH',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(19,'MAHARASHTRA',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(20,'MANIPUR',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(21,'MEGHALAYA',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(22,'MIZORAM',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(23,'NAGALAND',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(24,'ODISHA',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(25,'PONDICHERRY',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(26,'PUNJAB',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(27,'RAJASTHAN',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(28,'SIKKIM',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(29,'TAMILNADU',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(30,'TRIPURA',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(31,'UTTAR PRADESH',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(32,'WEST BENGAL',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(33,'CHHATTISGARH',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(34,'Uttarakhand',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(35,'JHARKHAND',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(36,'Telangana',39,'STATE','','','')")
            listQuery.Add(strCountryStateCity & "(37,'OTHERS',39,'STATE','','','')")
            ' Because the ids are fixed, the city can name DELHI (9) as its parent and the states
            ' can name INDIA (39) before the INDIA row itself is added.
            listQuery.Add(strCountryStateCity & "(38,'Okhla',9,'CITY','','110020','011')")
            listQuery.Add(strCountryStateCity & "(39,'INDIA',0,'COUNTRY','','','+91')")
            listQuery.Add(strCountryStateCity & "(40,'Nehru Place',9,'CITY','','110019','011')")
            ' The default branch uses the tree above: country 39 INDIA, state 9 DELHI, city 40
            ' Nehru Place, with the same pin code as row 40.
            listQuery.Add("insert into branch_master (id,name,addressL1,addressL2,country_id,state_id,city_id,pin_code,branch_phoneno,branch_mobileno,branch_email,remarks) values (1,'Delhi','','',39,9,40,'110019','','','','')")
            ' The times sit on 1900-01-01, so only the time of day counts. 10:00 to 18:30 is 8 h
            ' 30 min, which is 510 minutes, the value given to both shift_minute and
            ' expected_minute; totalbreak_no 1 matches the single break row that follows.
            listQuery.Add("insert into shift_master (id,name,disp_name,shift_start,shift_end,shift_minute,expected_minute,totalbreak_no,apply_month,shift_status) values (1,'General','General',#1900-01-01 10:00:00#,#1900-01-01 18:30:00#,510,510,1,Date(),'D')")
            ' The break of shift 1 runs from 13:00 to 13:30, which is 30 minutes and matches
            ' total_minute.
            listQuery.Add("insert into shiftbreak_dtl (shift_id,name,start_time,end_time,total_minute,applicable_month) values (1,'BRK-1',#1900-01-01 13:00:00#,#1900-01-01 13:30:00#,30,Date())")
            ' Assigns shift 1 to shift group 25 from the first day of the current month;
            ' DateSerial with Month(Date()) and day 1 gives that date.
            listQuery.Add("insert into grp_master_assign (grp_id,master_id,tag_type,applicable_month) values (25,1,'SHIFTGROUPDTL',DateSerial(Year(Date()),Month(Date()),1))")

            ' category_rules is the catalogue of 41 attendance rules. Each row has disp_pos equal
            ' to its id and is written with applied 0, time_value 0 and an empty deduct_value.
            Dim strCategoryRules As String = "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values "
            listQuery.Add(strCategoryRules & "(1,1,0,'Duplicate Check Minute',0,'')")
            listQuery.Add(strCategoryRules & "(2,2,0,'Consider Last IN Punch as Missed Punch',0,'')")
            listQuery.Add(strCategoryRules & "(3,3,0,'Consider Weekly-Off as Absent, if Absent before and after Weekly-Off',0,'')")
            listQuery.Add(strCategoryRules & "(4,4,0,'Minimum Working Period to Calculate OT (in Minute)',0,'')")
            listQuery.Add(strCategoryRules & "(5,5,0,'Treat as Early Punch, Coming before In Time (in Minute)',0,'')")
            listQuery.Add(strCategoryRules & "(6,6,0,'Treat as Late Departure, after Out Time (in Minute)',0,'')")
            listQuery.Add(strCategoryRules & "(7,7,0,'Deduct Break Time from working Hours',0,'')")
            listQuery.Add(strCategoryRules & "(8,8,0,'Treat as Half Day, if work duration is less than (in Minute)',0,'')")
            listQuery.Add(strCategoryRules & "(9,9,0,'Treat as Absent, if work duration is less than (in Minute)',0,'')")
            listQuery.Add(strCategoryRules & "(10,10,0,'Treat as HalfDay, If Person is Late in a month more than (in Days)',0,'')")
            listQuery.Add(strCategoryRules & "(11,11,0,'Treat as FullDay, If Person is Late in a month more than (in Days)',0,'')")
            listQuery.Add(strCategoryRules & "(12,12,0,'Maximum Late Allowed (in Minute)',0,'')")
            listQuery.Add(strCategoryRules & "(13,13,0,'Maximum Early Departure Allowed (in Minute)',0,'')")
            listQuery.Add(strCategoryRules & "(14,14,0,'Eligible for Weekly-Off, Present(Days), in a Week',0,'')")
            listQuery.Add(strCategoryRules & "(15,15,0,'If Employee Comes Late beyond Permitted Time, Deduct',0,'')")
            listQuery.Add(strCategoryRules & "(16,16,0,'If Employee Departed Early beyond Permitted Time, Deduct',0,'')")
            listQuery.Add(strCategoryRules & "(17,17,0,'For Night Shift-Treat as In-Time,if Person comes prior to Shift Start-Time(in Hrs)',0,'')")
            listQuery.Add(strCategoryRules & "(18,18,0,'Treat as Out-Time,if Person goes after Shift Out-Time(in Hrs)',0,'')")
            listQuery.Add(strCategoryRules & "(19,19,0,'Punch not Required',0,'')")
            listQuery.Add(strCategoryRules & "(20,20,0,'Deduct Shift Break Time from working Hours (e.g. lunch break,tea break etc.)',0,'')")
            listQuery.Add(strCategoryRules & "(21,21,0,'Consider Holiday as Absent, if Absent before and after Holiday',0,'')")
            listQuery.Add(strCategoryRules & "(22,22,0,'Eligible for Holiday, Present(Days), in a Week',0,'')")
            listQuery.Add(strCategoryRules & "(23,23,0,'Treat as HalfDay, If Person is Continuous Late more than (in days)',0,'')")
            listQuery.Add(strCategoryRules & "(24,24,0,'Treat as FullDay, If Person is Continuous Late more than (in days)',0,'')")
            listQuery.Add(strCategoryRules & "(25,25,0,'Deduct Weekly-Off from Leave',0,'')")
            listQuery.Add(strCategoryRules & "(26,26,0,'Deduct Holiday from Leave',0,'')")
            listQuery.Add(strCategoryRules & "(27,27,0,'Treat as Over Time, if working on Weekly-Off/Holiday',0,'')")
            listQuery.Add(strCategoryRules & "(28,28,0,'Maximum punches allowed in a Shift (if Autoshift applicable)',0,'')")
            listQuery.Add(strCategoryRules & "(29,29,0,'Attendance auto approval from mobile/web',0,'')")
            listQuery.Add(strCategoryRules & "(30,30,0,'Leave Request auto approval from mobile/web',0,'')")
            listQuery.Add(strCategoryRules & "(31,31,0,'OD Request auto approval from mobile/web',0,'')")
            listQuery.Add(strCategoryRules & "(32,32,0,'OD Request with mobile attendance',0,'')")
            listQuery.Add(strCategoryRules & "(33,33,0,'Minimum Time Duration require to stay in Office for OutPunch',0,'')")
            listQuery.Add(strCategoryRules & "(34,34,0,'Mark attendance with tour',0,'')")
            listQuery.Add(strCategoryRules & "(35,35,0,'Mark attendance in tour departure and arrival',0,'')")
            listQuery.Add(strCategoryRules & "(36,36,0,'Consider WO as Absent, if Absent before and after (WO-Holiday are consecutive, Rule21 off)',0,'')")
            listQuery.Add(strCategoryRules & "(37,37,0,'Allowed Break Minute (Exempted wrt Rule 7)',0,'')")
            listQuery.Add(strCategoryRules & "(38,38,0,'Special holiday allowed days (yearly)',0,'')")
            listQuery.Add(strCategoryRules & "(39,39,0,'Treat Shift Hours as Working Hour, if working on Weekly-Off/Holiday/Leave',0,'')")
            listQuery.Add(strCategoryRules & "(40,40,0,'Do not treat early arrival in Work Hrs, if less than required in (Rule-5)',0,'')")
            listQuery.Add(strCategoryRules & "(41,41,0,'Do not treat late Departure in Work Hrs, if less than required in (Rule-6)',0,'')")

            ' category_master holds one row per rule for each employee group. Group 1, 'Emp
            ' Group', repeats the rule text, starts today, takes Sunday as the first weekly off
            ' and 'None' as the second, and has probation_month 0.
            Dim strCategoryMaster As String = "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values "
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),1,1,0,'Duplicate Check Minute',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),2,2,0,'Consider Last IN Punch as Missed Punch',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),3,3,0,'Consider Weekly-Off as Absent, if Absent before and after Weekly-Off',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),4,4,0,'Minimum Working Period to Calculate OT (in Minute)',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),5,5,0,'Treat as Early Punch, Coming before In Time (in Minute)',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),6,6,0,'Treat as Late Departure, after Out Time (in Minute)',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),7,7,0,'Deduct Break Time from working Hours',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),8,8,0,'Treat as Half Day, if work duration is less than (in Minute)',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),9,9,0,'Treat as Absent, if work duration is less than (in Minute)',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),10,10,0,'Treat as HalfDay, If Person is Late in a month more than (in Days)',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),11,11,0,'Treat as FullDay, If Person is Late in a month more than (in Days)',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),12,12,0,'Maximum Late Allowed (in Minute)',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),13,13,0,'Maximum Early Departure Allowed (in Minute)',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),14,14,0,'Eligible for Weekly-Off, Present(Days), in a Week',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),15,15,0,'If Employee Comes Late beyond Permitted Time, Deduct',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),16,16,0,'If Employee Departed Early beyond Permitted Time, Deduct',0,'','','Sunday','None',#1900-01-01#,0)")
            ' Rules 17 and 18 are the ones that start applied, with time values 2 and 5; their
            ' texts state the unit in hours.
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),17,17,1,'For Night Shift-Treat as In-Time,if Person comes prior to Shift Start-Time(in Hrs)',2,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),18,18,1,'Treat as Out-Time,if Person goes after Shift Out-Time(in Hrs)',5,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),19,19,0,'Punch not Required',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),20,20,0,'Deduct Shift Break Time from working Hours (e.g. lunch break,tea break etc.)',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),21,21,0,'Consider Holiday as Absent, if Absent before and after Holiday',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),22,22,0,'Eligible for Holiday, Present(Days), in a Week',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),23,23,0,'Treat as HalfDay, If Person is Continuous Late more than (in days)',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),24,24,0,'Treat as FullDay, If Person is Continuous Late more than (in days)',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),25,25,0,'Deduct Weekly-Off from Leave',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),26,26,0,'Deduct Holiday from Leave',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),27,27,0,'Treat as Over Time, if working on Weekly-Off/Holiday',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),28,28,0,'Maximum punches allowed in a Shift (if Autoshift applicable)',0,'','','Sunday','None',#1900-01-01#,0)")
            ' Rule ids 101 to 106 have no category_rules row and exist only in the group. Among
            ' 101 to 103, only 102 starts applied.
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),101,101,0,'Out Time - Shift End Time',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),102,102,1,'Working Hours - Shift Hours',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),103,103,0,'Early Coming + Late Going',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),104,104,0,'Auto Shift Allowed ?',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),105,105,0,'Early minute allowed for shift start',0,'','','Sunday','None',#1900-01-01#,0)")
            listQuery.Add(strCategoryMaster & "(1,'Emp Group',Date(),106,106,0,'Late minute allowed for shift start',0,'','','Sunday','None',#1900-01-01#,0)")

            ' Rows tagged E run from Basic to Ex-Gratia and rows tagged D from EPF to Loan and
            ' Other. disp_pos counts separately within each tag, so E and D rows share positions.
            ' Ids below 1000 (1 to 5 and 7) are the ones the pay group copies below.
            Dim strAllowanceMaster As String = "insert into allowance_master ([id],[disp_pos],[name],[tag_type],[calculation_base],[calculation_style],[on_heads],[percentage_value],[every_month],[mode_of_payment],[show_in_ctc],[round_off],[tds_applicable],[pf_applicable],[esic_applicable],[taxable_applicable],[bonus_applicable],[gratuity_applicable]) values "
            listQuery.Add(strAllowanceMaster & "(1,1,'Basic','E','Monthly','Amount','',0.00,'Yes','Cash','Yes','Normal','Basic','Yes','Yes','Yes','Yes','Yes')")
            ' Hra is the only Percent row: 50 percent on the Basic head, with the base named in
            ' on_heads.
            listQuery.Add(strAllowanceMaster & "(2,2,'Hra','E','Monthly','Percent','Basic',50.00,'Yes','Cash','Yes','Normal','HRA','No','No','No','No','No')")
            listQuery.Add(strAllowanceMaster & "(3,3,'Conveyance','E','Monthly','Amount','',0.00,'Yes','Cash','Yes','Normal','Conveyance','No','No','No','No','No')")
            listQuery.Add(strAllowanceMaster & "(4,4,'Spl. Allow.','E','Monthly','Amount','',0.00,'Yes','Cash','Yes','Normal','None','No','No','No','No','No')")
            listQuery.Add(strAllowanceMaster & "(5,5,'Other Allow.','E','Monthly','Amount','',0.00,'No','Cash','Yes','Normal','None','No','No','No','No','No')")
            listQuery.Add(strAllowanceMaster & "(1006,6,'Over Time','E','Monthly','Amount','',0.00,'Yes','Cash','Yes','Normal','None','No','No','No','No','No')")
            listQuery.Add(strAllowanceMaster & "(1007,7,'Bonus','E','Monthly','Amount','',0.00,'No','Cash','Yes','Normal','None','No','No','No','No','No')")
            listQuery.Add(strAllowanceMaster & "(1009,8,'Leave Encash','E','Monthly','Amount','',0.00,'No','Cash','No','Normal','No','No','No','No','No','No')")
            listQuery.Add(strAllowanceMaster & "(1010,9,'Arrear','E','Monthly','Amount','',0.00,'No','Cash','No','Normal','No','No','No','No','No','No')")
            listQuery.Add(strAllowanceMaster & "(1011,10,'Gratuity','E','Monthly','Amount','',0.00,'No','Cash','No','Normal','No','No','No','No','No','No')")
            listQuery.Add(strAllowanceMaster & "(1012,11,'Ex-Gratia','E','Monthly','Amount','',0.00,'No','Cash','No','Normal','No','No','No','No','No','No')")
            listQuery.Add(strAllowanceMaster & "(1001,1,'EPF','D','Monthly','Amount','',0.00,'No','Cash','No','Upper','No','No','No','No','No','No')")
            listQuery.Add(strAllowanceMaster & "(1002,2,'ESIC','D','Monthly','Amount','',0.00,'No','Cash','No','Upper','No','No','No','No','No','No')")
            listQuery.Add(strAllowanceMaster & "(1003,3,'Voluntary PF','D','Monthly','Amount','',0.00,'No','Cash','No','Upper','No','No','No','No','No','No')")
            listQuery.Add(strAllowanceMaster & "(1004,4,'Advance','D','Monthly','Amount','',0.00,'No','Cash','No','Upper','No','No','No','No','No','No')")
            listQuery.Add(strAllowanceMaster & "(1005,5,'Loan','D','Monthly','Amount','',0.00,'No','Cash','No','Upper','No','No','No','No','No','No')")
            listQuery.Add(strAllowanceMaster & "(1008,6,'Professional Tax','D','Monthly','Amount','',0.00,'No','Cash','No','Upper','No','No','No','No','No','No')")
            ' Other is a D row with id 7, so unlike the other deductions it falls below 1000 and
            ' is copied into the pay group.
            listQuery.Add(strAllowanceMaster & "(7,8,'Other','D','Monthly','Amount','',0.00,'No','Cash','Yes','Normal','None','No','No','No','No','No')")
            ' Builds pay group 1 from allowance_master instead of listing heads by hand. The id <
            ' 1000 filter picks ids 1, 2, 3, 4, 5 and 7, which gives six rows. amount is
            ' percentage_value for Percent heads and 0 otherwise, so Hra gets 50 and every other
            ' head 0. This works only because the allowance rows come before it in the list.
            listQuery.Add("insert into paygroup_master (id,grp_name,app_date,alw_id,amount,is_calday,is_fixed,fixed_days,remarks,is_active,cdate,mdate,cuser,muser) select 1,'General',DateSerial(Year(Date()),Month(Date()),1),a.id,iif(a.calculation_style='Percent',a.percentage_value,0),True,False,0,'',True,Now(),#1900-01-01#,1,0 from allowance_master as a where a.id<1000")
            ' Three company rules are created, but only rules 2 and 3 get a company_rules_tra row
            ' for company 1, with value 'No'. Rule 1 has none.
            listQuery.Add("insert into company_rules (id,disp_pos,name,value_data) values (1,1,'Display Company','')")
            listQuery.Add("insert into company_rules (id,disp_pos,name,value_data) values (2,2,'Separate In-Out Machine','')")
            listQuery.Add("insert into company_rules (id,disp_pos,name,value_data) values (3,3,'Same In-Out Machine','')")
            listQuery.Add("insert into company_rules_tra (comp_id,rule_id,disp_pos,applied,value_data) values (1,2,2,0,'No')")
            listQuery.Add("insert into company_rules_tra (comp_id,rule_id,disp_pos,applied,value_data) values (1,3,3,0,'No')")

            ' The template texts are joined with vbCr between lines, and tags such as <From Date>
            ' stay in the stored text. A single quote inside a text would end the SQL string
            ' literal, and none of these texts contains one.
            Dim strTemplateMaster As String = "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values "
            listQuery.Add(strTemplateMaster & "(1,'Late Arrival Datewise',Date(),Date(),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you arriving late to work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would arrive to work on time. Yet my records show that you were late on the following dates." & vbCr & "Date : <From Date>          Late Minute : <shift_late_minute>  " & vbCr & "" & vbCr & "Acknowledgment " & vbCr & "Your signature below serves as confirmation that you reviewed this memo." & vbCr & "" & vbCr & "Date:                          Supervisor                        Employee  " & vbCr & "" & vbCr & "Thanks & Regards','for late arrival employees')")
            listQuery.Add(strTemplateMaster & "(2,'Late Arrival Continuous',Date(),Date(),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you arriving late to work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would arrive to work on time. Yet my records show that you were late on the following dates." & vbCr & "From Date: <From Date>          To Date : <To Date>  " & vbCr & "" & vbCr & "Acknowledgment " & vbCr & "Your signature below serves as confirmation that you reviewed this memo." & vbCr & "" & vbCr & "Date:                          Supervisor                        Employee  " & vbCr & "" & vbCr & "Thanks & Regards','for late arrival employees')")
            listQuery.Add(strTemplateMaster & "(3,'Early Departure Datewise',Date(),Date(),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you going early from work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would Leave on time. Yet my records show that you were gone early on the following date." & vbCr & "Date : <From Date>          Early Minutes: <early_dep_minute>  " & vbCr & "" & vbCr & "Acknowledgment " & vbCr & "Your signature below serves as confirmation that you reviewed this memo." & vbCr & "" & vbCr & "Date:                          Supervisor                        Employee  " & vbCr & "" & vbCr & "Thanks & Regards','for early departure employees')")
            listQuery.Add(strTemplateMaster & "(4,'Early Departure Continuous',Date(),Date(),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you going early from work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would Leave on time. Yet my records show that you were gone early on the following period." & vbCr & "From Date : <From Date>          To Date : <To Date>   " & vbCr & "" & vbCr & "Acknowledgment " & vbCr & "Your signature below serves as confirmation that you reviewed this memo." & vbCr & "" & vbCr & "Date:                          Supervisor                        Employee  " & vbCr & "" & vbCr & "Thanks & Regards','for early departure employees')")
            listQuery.Add(strTemplateMaster & "(5,'Absenteeism Datewise',Date(),Date(),'This letter serves as an official verbal warning for absenteeism. I spoke with you about you being absent and the impact it has on the department. At that time you assured me that you would take steps to ensure you to be regular. Yet my records show that you were absent on the following date." & vbCr & "Date : <From Date>  " & vbCr & "" & vbCr & "Acknowledgment " & vbCr & "Your signature below serves as confirmation that you reviewed this memo." & vbCr & "" & vbCr & "Date:                          Supervisor                        Employee  " & vbCr & "" & vbCr & "Thanks & Regards','for absentees employees')")
            listQuery.Add(strTemplateMaster & "(6,'Absentees Continuous',Date(),Date(),'This letter serves as an official verbal warning for absenteeism. I spoke with you about you being absent and the impact it has on the department. At that time you assured me that you would take steps to ensure you to be regular. Yet my records show that you were absent on the following period." & vbCr & "From Date : <From Date>          To Date : <To Date>  " & vbCr & "" & vbCr & "Acknowledgment " & vbCr & "Your signature below serves as confirmation that you reviewed this memo." & vbCr & "" & vbCr & "Date:                          Supervisor                        Employee  " & vbCr & "" & vbCr & "Thanks & Regards','for absentees employees')")

            ' Fourteen application switches, ids 1 to 14, all written as not applied with value
            ' 'No'.
            Dim strAppConfig As String = "insert into App_Config (id,disp_pos,applied,name,value_data) values "
            listQuery.Add(strAppConfig & "(1,1,0,'Automatic Reporting System','No')")
            listQuery.Add(strAppConfig & "(2,2,0,'Automatic SMS on Real Time Attendance','No')")
            listQuery.Add(strAppConfig & "(3,3,0,'Automatic Email on Real Time Attendance','No')")
            listQuery.Add(strAppConfig & "(4,4,0,'Automatic SMS on Late Arrival','No')")
            listQuery.Add(strAppConfig & "(5,5,0,'Automatic SMS on Late Early Departure','No')")
            listQuery.Add(strAppConfig & "(6,6,0,'Automatic SMS on Absent','No')")
            listQuery.Add(strAppConfig & "(7,7,0,'Automatic SMS on Leave','No')")
            listQuery.Add(strAppConfig & "(8,8,0,'Automatic SMS on On Duty','No')")
            listQuery.Add(strAppConfig & "(9,9,0,'Automatic Email on Late Arrival','No')")
            listQuery.Add(strAppConfig & "(10,10,0,'Automatic Email on Late Early Departure','No')")
            listQuery.Add(strAppConfig & "(11,11,0,'Automatic Email on Absent','No')")
            listQuery.Add(strAppConfig & "(12,12,0,'Automatic Email on Leave','No')")
            listQuery.Add(strAppConfig & "(13,13,0,'Automatic Email On Duty','No')")
            ' Access matches table names without regard to case, so app_config here reaches the
            ' same table as the App_Config prefix above.
            listQuery.Add("insert into app_config (id,disp_pos,applied,name,value_data) values (14,14,0,'Automatic Download Device Data','No')")

            ' Rows 1 to 6 are the Email templates. mailheader lists the <<...>> tags that each one
            ' offers.
            Dim strTblTemplateconfig As String = "insert into tbl_TemplateConfig ([id],[name],[short_name],[Process_name],[Template_tag],[Process_Tag],[mailheader],[remarks]) values "
            listQuery.Add(strTblTemplateconfig & "(1,'Late Arrival','Late Arr.','Attendance Details','Late Arrival','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','')")
            listQuery.Add(strTblTemplateconfig & "(2,'Early Departure','Early Dep','Attendance Details','Early Departure','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','')")
            listQuery.Add(strTblTemplateconfig & "(3,'Absent','abs','Attendance Details','Absent','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','')")
            listQuery.Add(strTblTemplateconfig & "(4,'Present','Prese','Attendance Details','Present','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','')")
            listQuery.Add(strTblTemplateconfig & "(5,'Onduty','OD','Attendance Details','OnDuty','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','')")
            listQuery.Add(strTblTemplateconfig & "(6,'Leave Notify','Leave','Attendance Details','Leave','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','')")

            ' This prefix differs from the one above only in the case of column names. It carries
            ' the SMS rows 7 to 13 and the Email row 14.
            Dim strTblTemplateconfig2 As String = "insert into tbl_TemplateConfig ([id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[mailheader],[remarks]) values "
            listQuery.Add(strTblTemplateconfig2 & "(7,'Absent','Absent','Attendance Details','Absent','SMS','<<Employee Name>><<Employee Code>>','')")
            listQuery.Add(strTblTemplateconfig2 & "(8,'Onduty','Onduty','Attendance Details','OnDuty','SMS','<<Employee Name>><<Employee Code>>','')")
            listQuery.Add(strTblTemplateconfig2 & "(9,'LateArrival','late','Attendance Details','Late Arrival','SMS','<<Employee Name>><<Employee Code>>','')")
            listQuery.Add(strTblTemplateconfig2 & "(10,'Early departure','Earlydeparture','Attendance Details','Early Departure','SMS','<<Employee Name>><<Employee Code>>','')")
            listQuery.Add(strTblTemplateconfig2 & "(11,'Leave Notification','Leave','Attendance Details','Leave','SMS','<<Employee Name>><<Employee Code>>','')")
            listQuery.Add(strTblTemplateconfig2 & "(12,'Present','present','Attendance Details','Present','SMS','<<Employee Name>><<Employee Code>>','')")
            ' The real-time punch templates use <<Punch Time>>, which is one of the fields written
            ' to tbl_TemplateField_Master below.
            listQuery.Add(strTblTemplateconfig2 & "(13,'Real Time Punch','Real Time Punch','Real Time Punch','Real Time Punch','SMS','Dear Sir, <<Employee Name>> - <<Employee Code>> is present on time : <<Punch Time>> Company Name.','')")
            listQuery.Add(strTblTemplateconfig2 & "(14,'Real Time Punch','Real Time Punch','Real Time Punch','Real Time Punch','Email','Mr. <<Employee Name>> - <<Employee Code>> is reached at office on time : <<Punch Time>>  at Company Name.','')")
            ' The fields that a template's list offers, those that the FIELDTYPE queries name.
            Dim strTemplateField As String = "insert into tbl_TemplateField_Master (fieldname,tagtype) values "
            ' Adds seven field rows, each with tagtype 'ALL'. The names are joined straight into
            ' the SQL, so a name that contains a single quote would break its statement.
            For Each strField As String In {"Employee Name", "Employee Code", "Card No.", "Branch", "Department", "Designation", "Punch Time"}
                listQuery.Add(strTemplateField & "('" & strField & "','ALL')")
            Next
            ' One SMTP account, id 1 on port 25, is marked as the default sender, with the column
            ' values given here.
            listQuery.Add("insert into EmailSetup (id,sender,mformat,host,username,password,fromAdress,smtp_server,smtp_port,is_default) values (1,'SMTP','H','','example@example.com','example','','example.com',25,'Yes')")
            ' The calculation month starts as the first day of the current month, with both
            ' IsCalcMonth and IsCalcSalary set to True.
            listQuery.Add("insert into Calc_Month (id,att_month,IsCalcMonth,cdate,cuser,IsCalcSalary) values (1,DateSerial(Year(Date()),Month(Date()),1),True,Now(),1,True)")

            ' Four comp-off rules, each with value 0 and applied False, in display order 1 to 4.
            Dim strCompoffRules As String = "insert into compoff_rules (rule_id,rule_Name,rule_Value,applied,disp_pos) values "
            listQuery.Add(strCompoffRules & "(1,'Minimum working minute on weekly off for comp-off',0,False,1)")
            listQuery.Add(strCompoffRules & "(2,'Minimum working minute on holiday for comp-off',0,False,2)")
            listQuery.Add(strCompoffRules & "(3,'Minimum OT minute in day for comp-off',0,False,3)")
            listQuery.Add(strCompoffRules & "(4,'For each comp-off, deduct ot minutes',0,False,4)")

            ' Group 1 takes every rule row written above.
            listQuery.Add("insert into category_master_tra(id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) select id, name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date from category_master")
            ' The user and access rows go last, after every table that the statements above fill.
            listQuery.AddRange(UserAccessQueries())
            ' The whole list runs on the current connection in one call. Without an argument
            ' strDbType is "ACCESS". The Boolean that Insert_Multiple_Tran returns is not checked
            ' here, because that call reports its own failure.
            Insert_Multiple_Tran(G_ConString, listQuery, strDbType)
        Catch ex As Exception
            ' Reached only by an exception outside Insert_Multiple_Tran's own handling; the user
            ' sees the bare message.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the tables in the database that frmDdConfig has just created on the server (the
    ''' connection turns from master to strGlobalDbName), then writes the default data.
    ''' </summary>
    Public Sub Createtable()
        ' The Try block covers both the table creation and the default data, so an exception from
        ' either ends in a message box.
        Try
            ' Points the connection string at the new database by rewriting its Initial Catalog
            ' value, up to the next ';', whatever its case. A string with no Initial Catalog part
            ' is left unchanged, and the tables then go to whatever database it already names.
            G_ConString = Regex.Replace(G_ConString, "Initial Catalog=[^;]*", "Initial Catalog=" & strGlobalDbName, RegexOptions.IgnoreCase)
            ' The default data is written only when every CREATE TABLE has succeeded. A failed
            ' creation leaves the tables without rows instead of sending inserts to missing
            ' tables.
            If Insert_Multiple_Tran(G_ConString, ServerTableQueries("SQL"), "SQL") Then
                ' Default_Data_Creation_SQL gets "SQL" so that it writes the SQL Server form of
                ' the rows.
                Default_Data_Creation_SQL("SQL")
            End If
        Catch ex As Exception
            ' The user sees the bare exception message; no step is retried.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the Oracle user that holds the application's schema, connects as that user, creates
    ''' the tables and writes the default data.
    ''' </summary>
    Public Sub CreateOracle_Script(ByVal strUserNm As String, ByVal strUserPassword As String)
        ' The Try block covers the user creation, the tables and the default data, so an exception
        ' from any of them ends in a message box.
        Try
            ' Nothing is changed if the user cannot be created; the connection string keeps its
            ' old credentials.
            If Not Create_Oracle_User(strUserNm, strUserPassword) Then Exit Sub
            ' Swaps the credentials in the connection string for the new user's, so the tables are
            ' created in that user's schema. The pattern needs "User Id=" followed directly by
            ' ";Password=". In any other layout the string stays unchanged, and the tables go to
            ' the old account.
            G_ConString = Regex.Replace(G_ConString, "User Id=[^;]*;Password=[^;]*", "User Id=" & strUserNm & ";Password=" & strUserPassword, RegexOptions.IgnoreCase)
            ' As with SQL Server, the default data follows only a full table creation.
            If Insert_Multiple_Tran(G_ConString, ServerTableQueries("ORACLE"), "ORACLE") Then
                Default_Data_Creation_Oracle("ORACLE")
            End If
        Catch ex As Exception
            ' The user sees the bare exception message; no step is retried.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' AccessTableQueries in the column types and functions of SQL Server ("SQL") or Oracle.
    ''' </summary>
    Private Function ServerTableQueries(ByVal strDbType As String) As ArrayList
        ' Column 1 of arrTypes holds the SQL Server forms and column 2 the Oracle forms. Only
        ' "SQL", in any case, picks column 1, so every other value, "ACCESS" included, gets the
        ' Oracle types.
        Dim intCol As Integer = If(strDbType.ToUpper = "SQL", 1, 2)
        ' Each row is a pattern with its SQL Server and Oracle replacements, and they apply top to
        ' bottom, so order matters. "text(50) with compression" first loses " with compression",
        ' then the text(n) row turns it into nvarchar(50) or varchar2(50). If the bare text row
        ' ran first, the result would be nvarchar(255)(50). The counter row runs before the int
        ' row; for SQL Server the int row then maps the int of "int identity(1,1)" to itself.
        Dim arrTypes(,) As String = { _
            {"\s*with\s+compression", "", ""}, _
            {"\bcounter\b", "int identity(1,1)", "number generated by default as identity"}, _
            {"\btext\s*\((\d+)\)", "nvarchar($1)", "varchar2($1)"}, _
            {"\btext\b", "nvarchar(255)", "varchar2(255)"}, _
            {"\bmemo\b", "nvarchar(max)", "clob"}, _
            {"\byesno\b", "bit", "number(1)"}, _
            {"\blongbinary\b", "varbinary(max)", "blob"}, _
            {"\b(number|double)\b", "float", "number"}, _
            {"\b(integer|int)\b", "int", "number(10)"}, _
            {"\bdatetime\b", "datetime", "date"}, _
            {"\bnow\(\)", "getdate()", "sysdate"}, _
            {"\bcdate\('([^']*)'\)", "cast('$1' as datetime)", "to_date('$1','yyyy-mm-dd')"}, _
            {"[\[\]]", "$0", " "}}
        ' The result has one statement for each Access statement, in the same order, so the tables
        ' are created in the order AccessTableQueries gives them.
        Dim arlQuery As New ArrayList
        For Each strQuery As String In AccessTableQueries()
            ' Each pattern runs on the output of the one before, not on the original statement.
            For i As Integer = 0 To arrTypes.GetUpperBound(0)
                ' IgnoreCase lets "TEXT(50)" and "Text(50)" match alike. $1 in a replacement
                ' carries the captured length or date text, and $0 in the last SQL Server entry
                ' writes back the matched bracket itself. For SQL Server, [name] quoting is
                ' therefore kept; for Oracle, each bracket becomes a space.
                strQuery = Regex.Replace(strQuery, arrTypes(i, 0), arrTypes(i, intCol), RegexOptions.IgnoreCase)
            Next
            arlQuery.Add(strQuery)
        Next
        ' The Access statements themselves stay as they are; each call builds a new list.
        Return arlQuery
    End Function

    ''' <summary>
    ''' The steps of Release_Access on SQL Server, each run while intRel is below its release id.
    ''' Oracle schemas take no upgrade steps (Release_Oracle).
    ''' </summary>
    Public Sub Release_Payroll(ByVal intRel As Integer)
        ' An exception from any step is shown through ShowErrorMessage, and the later steps are
        ' then not run.
        Try
            ' This tests the stored database type, not a parameter, and the match is exact. Only
            ' "SQL" in capitals runs the steps below; any other value goes to Release_Oracle.
            If strDbtype <> "SQL" Then
                Release_Oracle(intRel)
                Exit Sub
            End If
            ' Step i belongs to release 11 + i. The last statement of each step writes that
            ' release's release_info row, and it is sent in the same call as the step's changes,
            ' so the row goes in together with the step.
            Dim arrSteps()() As String = { _
                New String() {"CREATE TABLE SpecialHolidayEntry(sno int identity(1,1),employee_id int NOT NULL,holiday_id int NOT NULL,is_approved nvarchar(6),approval_id int,remarks nvarchar(200),Tran_id int,request_date datetime,approved_date datetime)", _
                              "insert into release_info(rel_id,rel_version,rel_date,remarks) values(11,'3.0.10','2020-03-28','Version 3.0.10')"}, _
                New String() {"Alter table tran_deviceattrec add Temperature float default 0.0", _
                              "Alter table tran_deviceattrec_denied add Temperature float default 0.0", _
                              "insert into release_info(rel_id,rel_version,rel_date,remarks) values(12,'3.0.11','2020-08-26','Version 3.0.11')"}, _
                New String() {"insert into release_info(rel_id,rel_version,rel_date,remarks) values(13,'3.0.12','2020-11-24','Version 3.0.12')"}}
            ' The steps run in release order, and none is skipped once one has run, so a step can
            ' rely on the ones before it.
            For i As Integer = 0 To arrSteps.Length - 1
                ' intRel is the release the database already has. With intRel = 11, step 0
                ' (release 11) is skipped and steps 1 and 2 (releases 12 and 13) run. With 13 or
                ' more, nothing runs. With 10 or less, all three run.
                If intRel < 11 + i Then
                    ' The step's statements are copied into a new ArrayList, the form
                    ' Insert_Multiple_Tran takes, and run as one call on G_ConString.
                    If Not Insert_Multiple_Tran(G_ConString, New ArrayList(arrSteps(i)), "SQL") Then
                        ' The first failed step stops the loop, so no later release runs over a
                        ' schema that lacks an earlier one.
                        MessageBox.Show("An error occurred, update version 3.3." & (10 + i).ToString & " ", "Software update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                End If
            Next
        Catch ex As Exception
            ' Unlike the set-up methods above, which show only ex.Message in a message box, this
            ' path passes the whole exception to ShowErrorMessage.
            ShowErrorMessage(ex)
        End Try
    End Sub
End Module
