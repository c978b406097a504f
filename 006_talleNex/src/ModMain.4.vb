Imports BCLWorkforce
Imports System.Globalization

Partial Module ModMain
    ''' <summary>
    ''' Builds the text of a PL/SQL procedure holding all seed inserts, creates or replaces it in
    ''' one step, then runs it by name in a second step. strDbType is forwarded unchanged to
    ''' BCLCreateDatabase and ExecuteQry. Every id is a literal rather than a generated value, and
    ''' rows point at each other by these numbers, so changing an id means changing every row that
    ''' refers to it.
    ''' </summary>
    Public Sub Default_Data_Creation_Oracle(Optional ByVal strDbType As String = "ORACLE")
        ' The procedure text is assembled completely in memory before any database work starts. An
        ' exception during the string building therefore ends the method before either
        ' BCLCreateDatabase is built, and nothing is created or inserted.
        Try
            ' strquery first collects the full CREATE OR REPLACE PROCEDURE text, one statement per
            ' append. After the first database step it is overwritten with the bare procedure
            ' name. The same variable therefore carries two different kinds of command in turn.
            Dim strquery As String = ""
            ' Month 3, day 5 becomes "05/03/" followed by the four-digit year. InvariantCulture
            ' matters because "/" in a .NET custom format means the culture's date separator.
            ' Under a culture that uses "." or "-", the text could stop matching the DD/MM/YYYY
            ' mask it is spliced into. The date comes from the local machine's clock, not the
            ' database server's.
            Dim strToday As String = DateTime.Now.Date.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)

            Dim arlQuery As New System.Collections.ArrayList()
            ' The whole seed is one procedure body built as text. Each statement must end with
            ' ';', and a single quote inside data must be doubled to stay inside its SQL literal.
            ' The SAVEPOINT marks where the procedure's own work begins.
            strquery &= "create or replace procedure Insert_Default_Data as begin SAVEPOINT starting_point ; "
            ' Company id 1 is the comp_id used by Device_Info and company_rules_tra below.
            strquery &= "insert into company_detail(id,code,company_nm,user_id,addressl1,phone_no,email_id,comp_tag) values(1,'0001','Demo Company',1,' ',' ',' ','No') ;"
            ' strToday, today's date as dd/MM/yyyy text in the invariant culture, is spliced into
            ' the procedure body. TO_DATE reads it with the 'DD/MM/YYYY' mask, so that text must
            ' match the mask. The value is frozen when the procedure is created: every later call
            ' of Insert_Default_Data writes the creation date, not the date of the call. The same
            ' applies to each TO_DATE built from strToday below.
            strquery &= "insert into Device_Info (Dev_Id,Dev_Code,Dev_Name,Dev_SortName,Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,Comp_id,Product,server_ip) values (1,1,'Attendance','Attendance',1,'IN/OUT','NETWORK','Standard','192.168.1.224',5005,0,0,0, TO_DATE('" & strToday & "','DD/MM/YYYY') ,'ONLINE',1,'S-B100','') ;"
            ' Rows of every kind share one id space in emp_common_master, and only tag_type tells
            ' a DEPARTMENT row from a RELIGION row. Ids 1–3 give exactly one default department,
            ' designation and grade.
            strquery &= "insert into emp_common_master (id,name,tag_type,remarks) values (1,'Default Dept.','DEPARTMENT',' ');"
            ' The default designation takes id 2, directly after the department. Any new master
            ' row of any kind needs an id not already used by another tag_type in this table.
            strquery &= "insert into emp_common_master (id,name,tag_type,remarks) values (2,'Default Desig.','DESIGNATION',' ');"
            ' The extra space before ';' and after it changes nothing. The statements are joined
            ' into one PL/SQL body, where whitespace between statements is ignored.
            strquery &= "insert into emp_common_master (id,name,tag_type,remarks) values (3,'Default Grade','GRADE',' ') ; "
            ' Religions occupy the contiguous run 4–7. A fifth religion cannot take id 8, because
            ' that id already belongs to the Indian nationality row.
            strquery &= "insert into emp_common_master (id,name,tag_type,remarks) values (4,'Hindu','RELIGION',' ') ;"
            strquery &= "insert into emp_common_master (id,name,tag_type,remarks) values (5,'Muslim','RELIGION',' ') ;"
            strquery &= "insert into emp_common_master (id,name,tag_type,remarks) values (6,'Sikh','RELIGION',' ') ;"
            strquery &= "insert into emp_common_master (id,name,tag_type,remarks) values (7,'Christian','RELIGION',' ') ;"
            ' Nationalities take ids 8–10, right after the religions and before the social status
            ' rows.
            strquery &= "insert into emp_common_master (id,name,tag_type,remarks) values (8,'Indian','NATIONALITY',' ') ;"
            strquery &= "insert into emp_common_master (id,name,tag_type,remarks) values (9,'American','NATIONALITY',' ') ;"
            strquery &= "insert into emp_common_master (id,name,tag_type,remarks) values (10,'Chinese','NATIONALITY',' ') ;"
            ' Social status values take ids 11–14, four rows under the single tag_type
            ' SOCIALSTATUS.
            strquery &= "insert into emp_common_master (id,name,tag_type,remarks) values (11,'General','SOCIALSTATUS',' ') ;"
            strquery &= "insert into emp_common_master (id,name,tag_type,remarks) values (12,'OBC','SOCIALSTATUS',' ') ;"
            strquery &= "insert into emp_common_master (id,name,tag_type,remarks) values (13,'SC','SOCIALSTATUS',' ') ;"
            strquery &= "insert into emp_common_master (id,name,tag_type,remarks) values (14,'ST','SOCIALSTATUS',' ') ;"
            ' Blood groups start here at 15–17. Because 18 and 19 go to qualifications, a listing
            ' of BLOODGROUP rows ordered by id comes out as 15, 16, 17, 24.
            strquery &= "insert into emp_common_master (id,name,tag_type,remarks) values (15,'O+','BLOODGROUP',' ') ;"
            strquery &= "insert into emp_common_master (id,name,tag_type,remarks) values (16,'O-','BLOODGROUP',' ') ;"
            strquery &= "insert into emp_common_master (id,name,tag_type,remarks) values (17,'AB+','BLOODGROUP',' ') ;"
            ' Qualifications are ids 18 and 19. The next free id in the low range after them is
            ' 26, since 20–25 are used by leave types, B+ and the shift group.
            strquery &= "insert into emp_common_master (id,name,tag_type,remarks) values (18,'BA','QUALIFICATION',' ') ;"
            strquery &= "insert into emp_common_master (id,name,tag_type,remarks) values (19,'MA','QUALIFICATION',' ') ;"
            ' Rows up to here name only id, name, tag_type and remarks. disp_name is therefore
            ' left to the column's default, or NULL, for ids 1–19 and 24. The rows from id 25
            ' onward supply it.
            strquery &= "insert into emp_common_master (id,name,tag_type,remarks) values (24,'B+','BLOODGROUP',' ') ;"
            ' Id 25 is the shift group that grp_master_assign links to shift 1 further down. Id 24
            ' (B+) sits out of sequence among the blood groups, so ids are not ordered by
            ' tag_type.
            strquery &= "insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (25,'Shift Grp','Shift Grp','SHIFTGROUP',' ') ;"

            ' Ids 20–23 are the leave_id values used by the four leavegroup_master rows.
            strquery &= "insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (20,'Casual Leave','CL','LEAVETYPE',' ') ;"
            ' Earned Leave is leave_id 21, which the leave group gives total_alwd 15, the largest
            ' of the four allowances.
            strquery &= "insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (21,'Earned Leave','EL','LEAVETYPE',' ') ;"
            strquery &= "insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (22,'Sick Leave','SL','LEAVETYPE',' ') ;"
            ' Other Leave repeats its full name as disp_name, unlike the two-letter codes of ids
            ' 20–22. It receives total_alwd 0 in the leave group.
            strquery &= "insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (23,'Other Leave','Other Leave','LEAVETYPE',' ') ;"

            ' Day statuses use their own range 1001–1007, clear of the 1–25 ids above, in the same
            ' table.
            strquery &= "insert into emp_common_master(id,name,disp_name,tag_type) values(1001,'Weekly off-I','WO-I','DAYSTATUS') ;"
            ' A second weekly-off status exists beside the first, and category_master likewise
            ' carries a second_weekly_off column. That column is 'None' in every seeded row.
            strquery &= "insert into emp_common_master(id,name,disp_name,tag_type) values(1002,'Weekly off-II','WO-II','DAYSTATUS') ;"
            ' Holiday, id 1003, is the status named by rules 21, 22, 26 and 27 in category_rules.
            strquery &= "insert into emp_common_master(id,name,disp_name,tag_type) values(1003,'Holiday','H','DAYSTATUS') ;"
            ' Absent, id 1004, is the status that rules 3, 9 and 21 refer to by name.
            strquery &= "insert into emp_common_master(id,name,disp_name,tag_type) values(1004,'Absent','A','DAYSTATUS') ;"
            ' Present, id 1005, is the status that rules 14 and 22 count, per their names, as days
            ' in a week.
            strquery &= "insert into emp_common_master(id,name,disp_name,tag_type) values(1005,'Present','P','DAYSTATUS') ;"
            ' On Duty uses disp_name 'OD', the same short text as the Onduty Email template's
            ' short_name further down.
            strquery &= "insert into emp_common_master(id,name,disp_name,tag_type) values(1006,'On Duty','OD','DAYSTATUS') ;"
            ' Not Applicable, id 1007, closes the day-status range. The next day status would take
            ' 1008, which stays clear of every other id range in this table.
            strquery &= "insert into emp_common_master(id,name,disp_name,tag_type) values(1007,'Not Applicable','NA','DAYSTATUS') ;"

            ' All four rows share id 1: one group 'Leave Grp' with one row per leave type. Yearly
            ' allowances are CL 7, EL 15, SL 7 and Other 0, with no carry-forward and no negative
            ' balance. Each allowance starts on 1 January of the year the procedure was created.
            strquery &= "insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,leave_back_color,leave_fore_color,year_start_month) values (1,20,'Leave Grp',7, TO_DATE('01/01/" & DateTime.Now.Date.Year.ToString & "','DD/MM/YYYY'),'No',0,'No',' ','#FFFFFF','#000000',TO_DATE('01/01/1900','dd/mm/yyyy'));"
            ' start_month uses DateTime.Now's year, read separately from strToday. If the
            ' procedure is built in year N, the text becomes '01/01/N', which the mask reads as 1
            ' January of N. The mask is written in lower case, but Oracle reads DD, MM and YYYY
            ' the same in either case.
            strquery &= "insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,leave_back_color,leave_fore_color,year_start_month) values (1,21,'Leave Grp',15,TO_DATE('01/01/" & DateTime.Now.Date.Year.ToString & "','DD/MM/YYYY'),'No',0,'No',' ','#FFFFFF','#000000',TO_DATE('01/01/1900','dd/mm/yyyy'));"
            ' Sick Leave, leave_id 22, gets total_alwd 7, the same as Casual Leave. The colours
            ' '#FFFFFF' and '#000000' repeat on all four rows.
            strquery &= "insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,leave_back_color,leave_fore_color,year_start_month) values (1,22,'Leave Grp',7,TO_DATE('01/01/" & DateTime.Now.Date.Year.ToString & "','DD/MM/YYYY'),'No',0,'No',' ','#FFFFFF','#000000',TO_DATE('01/01/1900','dd/mm/yyyy'));"
            ' Other Leave, leave_id 23, has total_alwd 0 with negative_alwd 'No'. Under those two
            ' flags its balance starts at zero with no negative balance permitted.
            ' year_start_month holds the fixed value 01/01/1900 on all four rows, unlike
            ' start_month.
            strquery &= "insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,leave_back_color,leave_fore_color,year_start_month) values (1,23,'Leave Grp',0,TO_DATE('01/01/" & DateTime.Now.Date.Year.ToString & "','DD/MM/YYYY'),'No',0,'No',' ','#FFFFFF','#000000',TO_DATE('01/01/1900','dd/mm/yyyy'));"


            ' The -1 'Select' row, with parent -1, sits outside the tree. The tree is: INDIA (id
            ' 39, parent 0); states 1–36 (parent 39); cities 37, 38 and 40 (parent 9, DELHI).
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (-1,'Select',-1,' ',' ', ' ',' ') ;"
            ' parent_id 39 refers to the INDIA row, which is inserted after the states rather than
            ' before them.
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (1,'ANDAMAN AND NICOBAR',39,'STATE',' ', ' ',' ') ;"
            ' Each state row leaves pin_code and std_code as a single space. Only the city rows
            ' and the country row fill them in.
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (2,'ANDHRA PRADESH',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (3,'ARUNACHAL PRADESH',39,'STATE',' ',' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (4,'ASSAM',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (5,'BIHAR',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (6,'CHANDIGARH',39,'STATE',' ', ' ',' ') ;"
            ' The '&' inside this literal is ordinary text when a statement goes through a
            ' database driver. Only interactive script tools treat '&' as a substitution prefix.
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (7,'DADRA & NAGAR HAVELI',39,'STATE',' ',' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (8,'DAMAN & DIU',39,'STATE',' ', ' ',' ') ;"
            ' DELHI's id 9 is referenced as parent_id by three city rows and as state_id by the
            ' branch. Changing it means changing all four of those rows.
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (9,'DELHI',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (10,'GOA',39,'STATE',' ', ' ',' ') ;"
            ' The trailing space after ';' is harmless inside the joined procedure body.
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (11,'GUJARAT',39,'STATE',' ', ' ',' ') ; "
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (12,'HARYANA',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (13,'HIMACHAL PRADESH',39,'STATE',' ',' ',' ') ;"
            ' Like DADRA & NAGAR HAVELI, this name carries a literal '&' that is stored as plain
            ' text.
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (14,'JAMMU & KASHMIR',39,'STATE',' ',' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (15,'KARNATAKA',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (16,'KERALA',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (17,'LAHSHWADEEP',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (18,'MADHYA PRADESH',39,'STATE',' ',' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (19,'MAHARASHTRA',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (20,'MANIPUR',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (21,'MEGHALAYA',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (22,'MIZORAM',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (23,'NAGALAND',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (24,'ORISSA',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (25,'PONDICHERRY',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (26,'PUNJAB',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (27,'RAJASTHAN',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (28,'SIKKIM',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (29,'TAMILNADU',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (30,'TRIPURA',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (31,'UTTER PRADESH',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (32,'WEST BENGAL',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (33,'CHHATISHGARH',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (34,'UTTARANCHAL',39,'STATE',' ', ' ',' ') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (35,'JHARKHAND',39,'STATE',' ', ' ',' ') ;"
            ' OTHERS, id 36, is the last state. A new state cannot use 37–40, which are taken by
            ' cities and the country, so it needs 41 or above and parent_id 39.
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (36,'OTHERS',39,'STATE',' ', ' ',' ') ;"
            ' Cities are the only rows that carry a pin_code. std_code '011' is a text literal, so
            ' its leading zero is kept; the number 11 would lose it.
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (37,'HAUZ KHAS',9,'CITY',' ','110020','011') ;"
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (38,'AZADPUR',9,'CITY',' ','110033','011') ;"
            ' parent_id 0 marks the tree's root, since no seeded row has id 0. This keeps INDIA
            ' distinct from the -1 'Select' row, whose parent is itself. The std_code here is
            ' '+91' rather than an area code.
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (39,'INDIA',0,'COUNTRY',' ', ' ','+91') ;"
            ' Nehru Place takes id 40, after INDIA's 39. It is the city_id and pin code that the
            ' branch row uses.
            strquery &= "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (40,'Nehru Place',9,'CITY',' ','110019','011') ;"

            ' Branch 'Delhi' points at country 39, state 9 (DELHI) and city 40 (Nehru Place),
            ' matching that city row's pin code 110019.
            strquery &= "insert into branch_master (id,name,addressL1,addressL2,country_id,state_id,city_id,pin_code,branch_phoneno,branch_mobileno,branch_email,remarks) values (1,'Delhi',' ',' ',39,9,40,'110019',' ',' ',' ',' ') ;"
            ' Clock times carry a fixed 01/01/1900 date part. From 10:00 to 18:30 is 8 h 30 min =
            ' 510 minutes, the value stored in both shift_minute and expected_minute.
            ' totalbreak_no 1 matches the single shiftbreak_dtl row for shift_id 1.
            strquery &= "insert into shift_master(id,name,disp_name,shift_start,shift_end,shift_minute,expected_minute,totalbreak_no,apply_month,shift_status) values(1,'General','General', TO_DATE('01/01/1900 10:00','dd/mm/yyyy hh24:mi'),TO_DATE('01/01/1900 18:30','dd/mm/yyyy hh24:mi'),510,510,1,TO_DATE('" & strToday & "','DD/MM/YYYY'),'D') ;"
            ' From 13:00 to 13:30 gives total_minute 30; keep it in step with start_time and
            ' end_time.
            strquery &= "insert into shiftbreak_dtl(shift_id,name,start_time,end_time,total_minute,applicable_month) values(1,'BRK-1',TO_DATE('01/01/1900 13:00','dd/mm/yyyy hh24:mi'),TO_DATE('01/01/1900 13:30','dd/mm/yyyy hh24:mi'),30,TO_DATE('" & strToday & "','DD/MM/YYYY')) ;"
            ' Assigns shift 1 to shift group 25, the SHIFTGROUP row in emp_common_master.
            strquery &= "insert into grp_master_assign(grp_id,master_id,tag_type,applicable_month) values(25,1,'SHIFTGROUPDTL',TO_DATE('" & strToday & "','DD/MM/YYYY')) ;"
            ' Rules 1–28 form the catalog, with id equal to disp_pos; all start unapplied with
            ' time_value 0. category_master below repeats each rule's id and name text for group
            ' 1, so a rename here has to be repeated there.
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (1,1,0,'Duplicate Check Minute', 0,'') ;"
            ' Rule 2 has no minute value in its name, so its meaning lies in applied alone. Its
            ' time_value stays 0 here and in group 1.
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (2,2,0,'Consider Last IN Punch as Missed Punch', 0,'') ;"
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (3,3,0,'Consider Weekly-Off as Absent, if Absent before and after Weekly-Off', 0,'') ;"
            ' Rule 4 and the other rules whose names end in "(in Minute)" use time_value as a
            ' count of minutes. All of them start at 0.
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (4,4,0,'Minimum Working Period to Calculate OT (in Minute)', 0,'') ;"
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (5,5,0,'Treat as Early Punch, Coming before In Time (in Minute)',0,'') ;"
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (6,6,0,'Treat as Late Departure, after Out Time (in Minute)',0,'') ;"
            ' Rule 7 deducts break time, and rule 20 further down deducts shift break time. They
            ' are separate ids with separate applied flags, and both start unapplied.
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (7,7,0,'Deduct Break Time from working Hours',0,'') ;"
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (8,8,0,'Treat as Half Day, if work duration is less than (in Minute)',0,'') ;"
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (9,9,0,'Treat as Absent, if work duration is less than (in Minute)',0,'') ;"
            ' Rules 10 and 11 count late days within a month, and rules 23 and 24 count
            ' consecutive late days. All four use time_value as a number of days.
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (10,10,0,'Treat as HalfDay, If Person is Late in a month more than (in Days)',0,'') ;"
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (11,11,0,'Treat as FullDay, If Person is Late in a month more than (in Days)',0,'') ;"
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (12,12,0,'Maximum Late Allowed (in Minute)',0,'') ;"
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (13,13,0,'Maximum Early Departure Allowed (in Minute)',0,'') ;"
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (14,14,0,'Eligible for Weekly-Off, Present(Days), in a Week',0,'') ;"
            ' Rules 15 and 16 carry a deduct_value column. It is left as '' for every rule in both
            ' catalog and group rows.
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (15,15,0,'If Employee Comes Late beyond Permitted Time, Deduct',0,'') ;"
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (16,16,0,'If Employee Departed Early beyond Permitted Time, Deduct',0,'') ;"
            ' Rules 17 and 18 are the only rules whose names give hours, not minutes or days, as
            ' the unit of time_value.
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (17,17,0,'For Night Shift-Treat as In-Time,if Person comes prior to Shift Start-Time(in Hrs)',0,'') ;"
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (18,18,0,'For Night Shift-Treat as Out-Time,if Person goes after Shift Out-Time(in Hrs)',0,'') ;"
            ' Rule 19 has no unit in its name. Its effect comes from applied only, and its
            ' time_value stays 0 in the group row.
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (19,19,0,'Punch not Required',0,'') ;"
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (20,20,0,'Deduct Shift Break Time from working Hours (e.g. lunch break,tea break etc.)',0,'') ;"
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (21,21,0,'Consider Holiday as Absent, if Absent before and after Holiday',0,'') ;"
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (22,22,0,'Eligible for Holiday, Present(Days), in a Week',0,'') ;"
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (23,23,0,'Treat as HalfDay, If Person is Continuous Late more than (in days)',0,'') ;"
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (24,24,0,'Treat as FullDay, If Person is Continuous Late more than (in days)',0,'') ;"
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (25,25,0,'Deduct Weekly-Off from Leave',0,'') ;"
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (26,26,0,'Deduct Holiday from Leave',0,'') ;"
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (27,27,0,'Treat as Over Time, if working on Weekly-Off/Holiday',0,'') ;"
            ' Rule 28 closes the catalog at 28 rows, so ids and disp_pos values 1–28 are in use. A
            ' new catalog rule would take 29, as 101–106 are taken by the group-only rules.
            strquery &= "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (28,28,0,'Maximum punches allowed for Night Shift (if Autoshift applicable)',0,'') ;"

            ' Group 1 'Emp Group' gets one row per rule. Every row has the same name and date,
            ' Sunday as first weekly off and 'None' as second. rule_id, disp_pos and rule_name
            ' copy category_rules.
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),1,1,0,'Duplicate Check Minute',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),2,2,0,'Consider Last IN Punch as Missed Punch',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),3,3,0,'Consider Weekly-Off as Absent, if Absent before and after Weekly-Off',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),4,4,0,'Minimum Working Period to Calculate OT (in Minute)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),5,5,0,'Treat as Early Punch, Coming before In Time (in Minute)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),6,6,0,'Treat as Late Departure, after Out Time (in Minute)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            ' Rule 7 is copied unapplied, as is rule 20 further down, so neither break-time
            ' deduction is active for the group by default.
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),7,7,0,'Deduct Break Time from working Hours',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),8,8,0,'Treat as Half Day, if work duration is less than (in Minute)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),9,9,0,'Treat as Absent, if work duration is less than (in Minute)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),10,10,0,'Treat as HalfDay, If Person is Late in a month more than (in Days)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),11,11,0,'Treat as FullDay, If Person is Late in a month more than (in Days)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),12,12,0,'Maximum Late Allowed (in Minute)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            ' For rules 12 and 13 the group's time_value is 0 minutes, like every other
            ' minute-based rule in the group.
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),13,13,0,'Maximum Early Departure Allowed (in Minute)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),14,14,0,'Eligible for Weekly-Off, Present(Days), in a Week',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),15,15,0,'If Employee Comes Late beyond Permitted Time, Deduct',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            ' Rules 1–16 are copied with applied 0 and time_value 0, identical to the catalog
            ' except for the group columns.
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),16,16,0,'If Employee Departed Early beyond Permitted Time, Deduct',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            ' Only rules 17 and 18 start applied, with time_value 2 and 5. Their names give the
            ' unit as hours, measured before shift start and after shift end respectively.
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),17,17,1,'For Night Shift-Treat as In-Time,if Person comes prior to Shift Start-Time(in Hrs)',2,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),18,18,1,'For Night Shift-Treat as Out-Time,if Person goes after Shift Out-Time(in Hrs)',5,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            ' Rule 19 starts unapplied for the group.
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),19,19,0,'Punch not Required',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),20,20,0,'Deduct Shift Break Time from working Hours (e.g. lunch break,tea break etc.)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),21,21,0,'Consider Holiday as Absent, if Absent before and after Holiday',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),22,22,0,'Eligible for Holiday, Present(Days), in a Week',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),23,23,0,'Treat as HalfDay, If Person is Continuous Late more than (in days)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),24,24,0,'Treat as FullDay, If Person is Continuous Late more than (in days)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),25,25,0,'Deduct Weekly-Off from Leave',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),26,26,0,'Deduct Holiday from Leave',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),27,27,0,'Treat as Over Time, if working on Weekly-Off/Holiday',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            ' After this row, group 1 holds rows for all 28 catalog rules, with disp_pos 1–28
            ' matching the catalog.
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),28,28,0,'Maximum punches allowed for Night Shift (if Autoshift applicable)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"

            ' Rules 101–106 have no category_rules row; they exist only per group. Of these, only
            ' 102 ('Working Hours - Shift Hours') starts applied.
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),101,101,0,'Out Time - Shift End Time',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            ' Rule 102 is applied with time_value 0, so only its applied flag is set; no number is
            ' stored with it.
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),102,102,1,'Working Hours - Shift Hours',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),103,103,0,'Early Coming + Late Going',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            ' Rule 104 starts unapplied with time_value 0.
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),104,104,0,'Auto Shift Allowed ?',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            ' Rules 105 and 106 are minute-based by name, covering early and late arrival at shift
            ' start. Both start at 0 and unapplied.
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),105,105,0,'Early minute allowed for shift start',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strquery &= "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & strToday & "','DD/MM/YYYY'),106,106,0,'Late minute allowed for shift start',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"

            ' tag_type 'E' marks earnings heads 1–5 and 'D' marks deduction heads 6–7. All are
            ' monthly amounts with a zero percentage, and every applicability flag is 'No'.
            strquery &= "insert into allowance_master (id,disp_pos,name,tag_type,calculation_base,calculation_style,on_heads,percentage_value,every_month,mode_of_payment,show_in_ctc,round_off,tds_applicable,pf_applicable,esic_applicable,taxable_applicable,bonus_applicable,gratuity_applicable) VALUES (1,1,'Basic','E','Month','Amount','',CAST(0.00 AS Decimal(10,2)),'No','Cash','No','','No','No','No','No','No','No');"
            strquery &= "insert into allowance_master (id,disp_pos,name,tag_type,calculation_base,calculation_style,on_heads,percentage_value,every_month,mode_of_payment,show_in_ctc,round_off,tds_applicable,pf_applicable,esic_applicable,taxable_applicable,bonus_applicable,gratuity_applicable) VALUES (2,2,'Hra','E','Month','Amount','',CAST(0.00 AS Decimal(10,2)),'No','Cash','No','','No','No','No','No','No','No');"
            strquery &= "insert into allowance_master (id,disp_pos,name,tag_type,calculation_base,calculation_style,on_heads,percentage_value,every_month,mode_of_payment,show_in_ctc,round_off,tds_applicable,pf_applicable,esic_applicable,taxable_applicable,bonus_applicable,gratuity_applicable) VALUES (3,3,'Conveyance','E','Month','Amount','',CAST(0.00 AS Decimal(10,2)),'No','Cash','No','','No','No','No','No','No','No');"
            ' Earnings heads keep disp_pos equal to id, 1–5. This head's name contains no quote,
            ' so no doubling is needed in its literal.
            strquery &= "insert into allowance_master (id,disp_pos,name,tag_type,calculation_base,calculation_style,on_heads,percentage_value,every_month,mode_of_payment,show_in_ctc,round_off,tds_applicable,pf_applicable,esic_applicable,taxable_applicable,bonus_applicable,gratuity_applicable) VALUES (4,4,'Spl. Allow.','E','Month','Amount','',CAST(0.00 AS Decimal(10,2)),'No','Cash','No','','No','No','No','No','No','No');"
            strquery &= "insert into allowance_master (id,disp_pos,name,tag_type,calculation_base,calculation_style,on_heads,percentage_value,every_month,mode_of_payment,show_in_ctc,round_off,tds_applicable,pf_applicable,esic_applicable,taxable_applicable,bonus_applicable,gratuity_applicable) VALUES (5,5,'Other Allow.','E','Month','Amount','',CAST(0.00 AS Decimal(10,2)),'No','Cash','No','','No','No','No','No','No','No');"
            ' Deduction heads continue the same id and disp_pos sequence at 6 and 7. Earnings and
            ' deductions are told apart only by tag_type, not by id range.
            strquery &= "insert into allowance_master (id,disp_pos,name,tag_type,calculation_base,calculation_style,on_heads,percentage_value,every_month,mode_of_payment,show_in_ctc,round_off,tds_applicable,pf_applicable,esic_applicable,taxable_applicable,bonus_applicable,gratuity_applicable) VALUES (6,6,'Advance','D','Month','Amount','',CAST(0.00 AS Decimal(10,2)),'No','Cash','No','','No','No','No','No','No','No');"
            strquery &= "insert into allowance_master (id,disp_pos,name,tag_type,calculation_base,calculation_style,on_heads,percentage_value,every_month,mode_of_payment,show_in_ctc,round_off,tds_applicable,pf_applicable,esic_applicable,taxable_applicable,bonus_applicable,gratuity_applicable) VALUES (7,7,'Other','D','Month','Amount','',CAST(0.00 AS Decimal(10,2)),'No','Cash','No','','No','No','No','No','No','No');"
            ' There are three rule definitions. Company 1 gets settings only for rules 2 and 3,
            ' both 'No' and unapplied, so rule 1 has no row for it.
            strquery &= "insert into company_rules (id,disp_pos,name,value) values (1,1,'Display Company','');"
            strquery &= "insert into company_rules (id,disp_pos,name,value) values (2,2,'Separate In-Out Machine','');"
            strquery &= "insert into company_rules (id,disp_pos,name,value) values (3,3,'Same In-Out Machine','');"
            ' comp_id 1 refers to the company_detail row inserted first. rule_id 2 and disp_pos 2
            ' copy the definition row of the same id.
            strquery &= "insert into company_rules_tra (comp_id,rule_id,disp_pos,applied,value) values (1,2,2,0,'No');"
            ' Rules 2 and 3 are given the same stored setting, 'No' and unapplied, for company 1.
            strquery &= "insert into company_rules_tra (comp_id,rule_id,disp_pos,applied,value) values (1,3,3,0,'No');"
            ' chr(10) joins the letter's lines with line feeds inside the SQL text. Placeholders
            ' such as <From Date> and <shift_late_minute> are stored as literal text. from_date
            ' and to_date both hold the creation date.
            strquery &= "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (1,'Late Arrival Datewise',TO_DATE('" & strToday & "','DD/MM/YYYY'),TO_DATE('" & strToday & "','DD/MM/YYYY'),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you arriving late to work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would arrive to work on time. Yet my records show that you were late on the following dates.'||chr(10)||'Date : <From Date> Late Minute : <shift_late_minute> '||chr(10)||''||chr(10)||'Acknowledgment '||chr(10)||'Your signature below serves as confirmation that you reviewed this memo.'||chr(10)||''||chr(10)||'Date:             Supervisor            Employee '||chr(10)||''||chr(10)||'Thanks &'||'Regards','for late arrival employees');"
            ' The space between chr(10) and || is only formatting and does not reach the stored
            ' text. This continuous letter uses <From Date> and <To Date> in place of the datewise
            ' minute placeholder.
            strquery &= "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (2,'Late Arrival Continuous',TO_DATE('" & strToday & "','DD/MM/YYYY'),TO_DATE('" & strToday & "','DD/MM/YYYY'),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you arriving late to work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would arrive to work on time. Yet my records show that you were late on the following dates.'||chr(10) ||'From Date: <From Date>     To Date : <To Date> '||chr(10) ||''||chr(10) ||'Acknowledgment '||chr(10) ||'Your signature below serves as confirmation that you reviewed this memo.'||chr(10) ||''||chr(10) ||'Date:             Supervisor            Employee '||chr(10) ||''||chr(10) ||'Thanks &'||'Regards','for late arrival employees');"
            ' The datewise early-departure letter uses <early_dep_minute>, while the continuous
            ' letters use <From Date> and <To Date>.
            strquery &= "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (3,'Early Departure Datewise',TO_DATE('" & strToday & "','DD/MM/YYYY'),TO_DATE('" & strToday & "','DD/MM/YYYY'),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you going early from work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would Leave on time. Yet my records show that you were gone early on the following date.'||chr(10) ||'Date : <From Date>     Early Minutes: <early_dep_minute> '||chr(10) ||''||chr(10) ||'Acknowledgment '||chr(10) ||'Your signature below serves as confirmation that you reviewed this memo.'||chr(10) ||''||chr(10) ||'Date:             Supervisor            Employee '||chr(10) ||''||chr(10) ||'Thanks &'||'Regards','for early departure employees');"
            ' Rows 3 and 4 share the opening paragraph. They differ only in "date" versus "period"
            ' and in the placeholder line.
            strquery &= "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (4,'Early Departure Continuous',TO_DATE('" & strToday & "','DD/MM/YYYY'),TO_DATE('" & strToday & "','DD/MM/YYYY'),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you going early from work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would Leave on time. Yet my records show that you were gone early on the following period.'||chr(10) ||'From Date : <From Date>     To Date : <To Date>  '||chr(10) ||''||chr(10) ||'Acknowledgment '||chr(10) ||'Your signature below serves as confirmation that you reviewed this memo.'||chr(10) ||''||chr(10) ||'Date:             Supervisor            Employee '||chr(10) ||''||chr(10) ||'Thanks &'||'Regards','for early departure employees');"
            ' The datewise absenteeism letter carries a single placeholder, <From Date>, and no
            ' minute count.
            strquery &= "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (5,'Absenteeism Datewise',TO_DATE('" & strToday & "','DD/MM/YYYY'),TO_DATE('" & strToday & "','DD/MM/YYYY'),'This letter serves as an official verbal warning for absenteeism. I spoke with you about you being absent and the impact it has on the department. At that time you assured me that you would take steps to ensure you to be regular. Yet my records show that you were absent on the following date.'||chr(10) ||'Date : <From Date> '||chr(10) ||''||chr(10) ||'Acknowledgment '||chr(10) ||'Your signature below serves as confirmation that you reviewed this memo.'||chr(10) ||''||chr(10) ||'Date:             Supervisor            Employee '||chr(10) ||''||chr(10) ||'Thanks &'||'Regards','for absentees employees');"
            ' All six templates have from_date equal to to_date, both from strToday, and each ends
            ' with the same acknowledgment and signature block.
            strquery &= "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (6,'Absentees Continuous',TO_DATE('" & strToday & "','DD/MM/YYYY'),TO_DATE('" & strToday & "','DD/MM/YYYY'),'This letter serves as an official verbal warning for absenteeism. I spoke with you about you being absent and the impact it has on the department. At that time you assured me that you would take steps to ensure you to be regular. Yet my records show that you were absent on the following period.'||chr(10) ||'From Date : <From Date>     To Date : <To Date> '||chr(10) ||''||chr(10) ||'Acknowledgment '||chr(10) ||'Your signature below serves as confirmation that you reviewed this memo.'||chr(10) ||''||chr(10) ||'Date:             Supervisor            Employee '||chr(10) ||''||chr(10) ||'Thanks &'||'Regards','for absentees employees');"

            ' All 14 options start unapplied with value 'No'.
            strquery &= "insert Into App_Config (id, disp_pos, applied, name, value) values(1,1,0,'Automatic Reporting System','No');"
            strquery &= "insert Into App_Config (id, disp_pos, applied, name, value) values(2,2,0,'Automatic SMS on Real Time Attendance','No');"
            strquery &= "insert Into App_Config (id, disp_pos, applied, name, value) values(3,3,0,'Automatic Email on Real Time Attendance','No');"
            strquery &= "insert Into App_Config (id, disp_pos, applied, name, value) values(4,4,0,'Automatic SMS on Late Arrival','No');"
            ' Options 4–8 are SMS switches and 9–13 are Email switches. Within each run the events
            ' follow the order late arrival, early departure, absent, leave, on duty.
            strquery &= "insert Into App_Config (id, disp_pos, applied, name, value) values(5,5,0,'Automatic SMS on Late Early Departure','No');"
            strquery &= "insert Into App_Config (id, disp_pos, applied, name, value) values(6,6,0,'Automatic SMS on Absent','No');"
            strquery &= "insert Into App_Config (id, disp_pos, applied, name, value) values(7,7,0,'Automatic SMS on Leave','No');"
            strquery &= "insert Into App_Config (id, disp_pos, applied, name, value) values(8,8,0,'Automatic SMS on On Duty','No');"
            strquery &= "insert Into App_Config (id, disp_pos, applied, name, value) values(9,9,0,'Automatic Email on Late Arrival','No');"
            strquery &= "insert Into App_Config (id, disp_pos, applied, name, value) values(10,10,0,'Automatic Email on Late Early Departure','No');"
            strquery &= "insert Into App_Config (id, disp_pos, applied, name, value) values(11,11,0,'Automatic Email on Absent','No');"
            strquery &= "insert Into App_Config (id, disp_pos, applied, name, value) values(12,12,0,'Automatic Email on Leave','No');"
            ' Option 13's name drops the word "on" that option 8's SMS counterpart has. Code that
            ' looks up an option by name must match this exact text.
            strquery &= "insert Into App_Config (id, disp_pos, applied, name, value) values (13,13,0,'Automatic Email On Duty','No');"
            ' Option 14 is the only switch not about reporting or messaging. It carries the same
            ' initial state as the rest.
            strquery &= "insert into app_config (id, disp_pos, applied, name, value) values(14,14,0,'Automatic Download Device Data','No');"


            ' Rows 1–6 are Email templates sharing one mailheader of <<...>> placeholders. Rows
            ' 7–12 are SMS templates with only name and code. Rows 13 and 14 are the real-time
            ' punch message for SMS and Email, and they alone use <<Punch Time>>.
            strquery &= "INSERT INTO tbl_TemplateConfig(id,name,short_name,Process_name,Template_tag,Process_Tag,mailheader,remarks) VALUES(1,'Late Arrival','Late Arr.','Attendance Details','Late Arrival','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','');"

            ' Rows 2–6 repeat row 1's mailheader character for character. A change to the Email
            ' placeholder set has to be made in all six rows.
            strquery &= "INSERT INTO tbl_TemplateConfig(id,name,short_name,Process_name,Template_tag,Process_Tag,mailheader,remarks) VALUES(2,'Early Departure','Early Dep','Attendance Details','Early Departure','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','');"

            ' Template_tag repeats the event name. With Process_Tag it selects a template, as the
            ' same tags recur in the SMS rows.
            strquery &= "INSERT INTO tbl_TemplateConfig(id,name,short_name,Process_name,Template_tag,Process_Tag,mailheader,remarks) VALUES(3,'Absent','abs','Attendance Details','Absent','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','');"

            strquery &= "INSERT INTO tbl_TemplateConfig(id,name,short_name,Process_name,Template_tag,Process_Tag,mailheader,remarks) VALUES(4,'Present','Prese','Attendance Details','Present','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','');"

            ' Row 5's name is 'Onduty' while its Template_tag is 'OnDuty'. The two columns do not
            ' always agree in spelling or case.
            strquery &= "INSERT INTO tbl_TemplateConfig(id,name,short_name,Process_name,Template_tag,Process_Tag,mailheader,remarks) VALUES(5,'Onduty','OD','Attendance Details','OnDuty','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','');"

            ' name and Template_tag differ here as well, 'Leave Notify' against 'Leave'. The SMS
            ' counterpart, row 11, uses yet another name with the same tag.
            strquery &= "INSERT INTO tbl_TemplateConfig(id,name,short_name,Process_name,Template_tag,Process_Tag,mailheader,remarks) VALUES(6,'Leave Notify','Leave','Attendance Details','Leave','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','');"

            ' Names such as 'Absent' repeat across Email and SMS rows; only Process_Tag tells them
            ' apart.
            strquery &= "INSERT INTO tbl_TemplateConfig(id,name,short_name,process_name,Template_tag,Process_tag,mailheader,remarks) VALUES (7,'Absent','Absent','Attendance Details','Absent','SMS','<<Employee Name>><<Employee Code>>','');"
            ' Each SMS row's mailheader holds only <<Employee Name>> and <<Employee Code>>, a
            ' subset of the Email header.
            strquery &= "INSERT INTO tbl_TemplateConfig(id,name,short_name,process_name,Template_tag,Process_tag,mailheader,remarks) VALUES (8,'Onduty','Onduty','Attendance Details','OnDuty','SMS','<<Employee Name>><<Employee Code>>','');"
            strquery &= "INSERT INTO tbl_TemplateConfig(id,name,short_name,process_name,Template_tag,Process_tag,mailheader,remarks) VALUES (9,'LateArrival','late','Attendance Details','Late Arrival','SMS','<<Employee Name>><<Employee Code>>','');"
            ' The SMS early-departure row uses 'Early departure' as its name but 'Early Departure'
            ' as its Template_tag, matching Email row 2's tag.
            strquery &= "INSERT INTO tbl_TemplateConfig(id,name,short_name,process_name,Template_tag,Process_tag,mailheader,remarks) VALUES (10,'Early departure','Earlydeparture','Attendance Details','Early Departure','SMS','<<Employee Name>><<Employee Code>>','');"
            strquery &= "INSERT INTO tbl_TemplateConfig(id,name,short_name,process_name,Template_tag,Process_tag,mailheader,remarks) VALUES (11,'Leave Notification','Leave','Attendance Details','Leave','SMS','<<Employee Name>><<Employee Code>>','');"
            ' Present is the last SMS event template. The rows differ by Template_tag: Absent,
            ' OnDuty, Late Arrival, Early Departure, Leave and Present.
            strquery &= "INSERT INTO tbl_TemplateConfig(id,name,short_name,process_name,Template_tag,Process_tag,mailheader,remarks) VALUES (12,'Present','present','Attendance Details','Present','SMS','<<Employee Name>><<Employee Code>>','');"

            ' Here mailheader is a full sentence with placeholders embedded. "Company Name" has no
            ' << >> around it, so it is stored as literal text.
            strquery &= "INSERT INTO tbl_TemplateConfig(id,name,short_name,process_name,Template_tag,Process_tag,mailheader,remarks) VALUES (13,'Real Time Punch','Real Time Punch','Real Time Punch','Real Time Punch','SMS','Dear Sir, <<Employee Name>> - <<Employee Code>> is present on time : <<Punch Time>> Company Name.','');"
            ' The Email real-time message mirrors row 13 with different wording. Both share name
            ' and Template_tag 'Real Time Punch', so only Process_Tag separates them.
            strquery &= "INSERT INTO tbl_TemplateConfig(id,name,short_name,process_name,Template_tag,Process_tag,mailheader,remarks) VALUES (14,'Real Time Punch','Real Time Punch','Real Time Punch','Real Time Punch','Email','Mr. <<Employee Name>> - <<Employee Code>> is reached at office on time : <<Punch Time>>  at Company Name.','');"

            'Email Configuration
            strquery &= "INSERT INTO EmailSetup (id,sender,mformat,host,username,password,fromAdress,smtp_server,smtp_port,is_default) values(1,'SMTP','H','','example@example.com','example','','example.com',25,'Yes');"

            ' The seed rows inserted above stay uncommitted until the final COMMIT, so if the copy
            ' into category_master_tra fails they are rolled back to the savepoint with it.


            ' This copies every row present in category_master at this moment, not only the rows
            ' inserted above. It must therefore follow the category_master inserts.
            strquery &= "insert into category_master_tra(id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) select id, name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date from category_master;"
            ' Any error inside the procedure is re-raised as ORA-20001 with SQLERRM appended. That
            ' message reaches the caller as the exception shown by the message box after the call
            ' below.
            strquery &= "COMMIT; EXCEPTION WHEN OTHERS THEN " & _
                    " ROLLBACK TO starting_point; " & _
                    " RAISE_APPLICATION_ERROR(-20001,'An error occured: '||SQLERRM); " & _
                    " RETURN; end;"
            ' This first pass only compiles and stores Insert_Default_Data; no rows are written
            ' here. Because of "create or replace", repeating this step replaces the stored body
            ' with one carrying the current date.
            Using objData As New BCLCreateDatabase(m_Variable.G_ConString, strDbType)
                ' The inner handler keeps a failed CREATE OR REPLACE from reaching the outer
                ' Catch, so the run step below is still attempted.
                Try
                    ' The whole procedure, with its internal semicolons, goes to the database as
                    ' one command, and strDbType is passed to both the constructor and the call. A
                    ' missing ';' between two appended inserts would fail compilation here. In
                    ' that case no procedure body with today's inserts is stored.
                    objData.ExecuteQry(strquery, strDbType)
                Catch ex As Exception
                    ' The error is shown and swallowed, so the call below still runs. That call
                    ' then runs whatever Insert_Default_Data the database already holds, or fails
                    ' if none exists.
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using
            ' Only the procedure name is passed. How ExecuteQry turns it into a call is up to
            ' BCLCreateDatabase.
            strquery = "Insert_Default_Data"
            ' A fresh BCLCreateDatabase is built for the call, separate from the one that created
            ' the procedure.
            Using objData As New BCLCreateDatabase(m_Variable.G_ConString, strDbType)
                ' This handler gives the run step its own error path. A failure while inserting is
                ' shown separately from a failure while creating the procedure.
                Try
                    ' Errors raised inside the procedure, including the ORA-20001 re-raise,
                    ' surface here and are shown without stopping the method.
                    objData.ExecuteQry(strquery, strDbType)
                Catch ex As Exception
                    ' MessageBox.Show displays the exception text, for example the 'An error
                    ' occured: ' prefix followed by the database message when the procedure's own
                    ' handler raised it.
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using

        Catch ex As Exception
            ' This is reached only by failures outside the two inner Try blocks, such as building
            ' or disposing a BCLCreateDatabase, since both ExecuteQry calls have their own
            ' handlers.
            MsgBox(ex.Message)
        End Try
    End Sub
End Module
