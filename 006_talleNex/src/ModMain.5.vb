Imports System.Management
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Text.RegularExpressions
Imports BCLWorkforce
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.ComponentModel
Imports System.Net.Mime.MediaTypeNames
Imports System.Security
Imports System.Security.Permissions
Imports NotificationWindow
Imports talleNex.ClsMain.Temp
Imports talleNex.m_Variable
Imports System.Threading.Thread
Imports System.Globalization.CultureInfo
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Net.Mail

Partial Module ModMain

    ''' <summary>
    ''' Builds the seed procedure as one T-SQL string, creates it, then executes it. strDbType is
    ''' only passed through to BCLCreateDatabase and ExecuteQry. Errors reach the user as message
    ''' boxes and are not rethrown, so the caller cannot tell whether seeding succeeded.
    ''' </summary>
    Public Sub Default_Data_Creation_SQL(Optional ByVal strDbType As String = "SQL")
        ' All the work, from building the procedure text to both database calls, runs inside this
        ' block, so no exception leaves the method. The string steps only join literals. The
        ' failures this outer handler actually sees therefore come from outside the two inner Try
        ' blocks.
        Try
            ' strSQL holds the growing CREATE PROCEDURE text until the first ExecuteQry call. It
            ' is then reassigned to the exec command, so the procedure body is not kept once the
            ' create step has run.
            Dim strSQL As String = ""
            Dim arlSql As New ArrayList
            ' Every later fragment is appended to this header, so the whole string is the body of
            ' Insert_Default_Data. Nothing inserts when this batch runs, and getdate() is
            ' evaluated each time the procedure is executed. The fragments are joined with no
            ' separator. Each insert ends in ")" so the next keyword stays a separate token, and a
            ' new fragment needs the same boundary.
            strSQL = "create procedure Insert_Default_Data as " & _
                                " SET XACT_ABORT ON BEGIN TRANSACTION "

            'Company
            strSQL = strSQL & "insert into company_detail(id,code,company_nm,user_id,addressl1,phone_no,email_id,comp_tag) values(1,'0001','Demo Company',1,'','','','No')"

            'Device
            strSQL = strSQL & "insert into Device_Info (Dev_Id,Dev_Code,Dev_Name,Dev_SortName,Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,Comp_id,Product,server_ip,UniqueId,dev_sno,dev_for,Brand,BIndex,IsCloud) values (1,1,'Attendance','Attendance',1,'IN/OUT','NETWORK','Finger','192.168.1.250',5005,0,0,0,cast(convert(varchar(10),getdate(),102) as datetime),'ONLINE',1,'SY-150','','','','Attendance','CalviTra',1,0)"

            'Leave type tag
            strSQL = strSQL & "INSERT [dbo].[LeaveTypeTag] ([id],[leave_type],[disp_name],[pay_status],[remarks]) VALUES (1,N'Casual Leave',N'CL',N'Paid',N'')"
            ' Only ids 1, 2, 3, 5 and 15 are referenced by the LEAVETYPE rows in
            ' emp_common_master.
            strSQL = strSQL & "INSERT [dbo].[LeaveTypeTag] ([id],[leave_type],[disp_name],[pay_status],[remarks]) VALUES (2,N'Earned Leaves',N'EL',N'Paid',N'')"
            ' Id 3 is the tag that the Sick Leave LEAVETYPE row (22) points at. Every id in this
            ' table is a literal, and no statement in the procedure checks for existing rows.
            ' Executing it again on a database that already holds these rows either adds
            ' duplicates or, where id is a key, fails.
            strSQL = strSQL & "INSERT [dbo].[LeaveTypeTag] ([id],[leave_type],[disp_name],[pay_status],[remarks]) VALUES (3,N'Sick Leave',N'SL',N'Paid',N'')"
            ' The only 'Un-Paid' type.
            strSQL = strSQL & "INSERT [dbo].[LeaveTypeTag] ([id],[leave_type],[disp_name],[pay_status],[remarks]) VALUES (4,N'Leave without pay',N'LWP',N'Un-Paid',N'')"
            ' COFF is the only 'Paid-Conditional' type, and comp-off (1010) links here.
            strSQL = strSQL & "INSERT [dbo].[LeaveTypeTag] ([id],[leave_type],[disp_name],[pay_status],[remarks]) VALUES (5,N'Compensatory off',N'COFF',N'Paid-Conditional',N'')"
            ' No LEAVETYPE row in emp_common_master points at ids 6 to 14, so nothing in this seed
            ' links to them. Leave group 1 uses the emp_common_master ids 20 and 21, which map to
            ' tags 1 and 2.
            strSQL = strSQL & "INSERT [dbo].[LeaveTypeTag] ([id],[leave_type],[disp_name],[pay_status],[remarks]) VALUES (6,N'Short Leave',N'ShortL',N'Paid',N'')"
            ' The only 'Halfday Paid' type.
            strSQL = strSQL & "INSERT [dbo].[LeaveTypeTag] ([id],[leave_type],[disp_name],[pay_status],[remarks]) VALUES (7,N'Half Pay Leave',N'HPL',N'Halfday Paid',N'')"
            ' Across the fifteen rows pay_status takes four distinct strings: 'Paid', 'Un-Paid',
            ' 'Paid-Conditional' and 'Halfday Paid'. Code that branches on pay_status must compare
            ' against these exact spellings, hyphens and space included.
            strSQL = strSQL & "INSERT [dbo].[LeaveTypeTag] ([id],[leave_type],[disp_name],[pay_status],[remarks]) VALUES (8,N'Maternity Leave',N'ML',N'Paid',N'')"
            ' Capitalisation of leave_type is not uniform: 'Paternity leave' and 'Other leaves'
            ' against 'Casual Leave' and 'Maternity Leave'. A match on leave_type under a
            ' case-sensitive collation has to use the exact stored text.
            strSQL = strSQL & "INSERT [dbo].[LeaveTypeTag] ([id],[leave_type],[disp_name],[pay_status],[remarks]) VALUES (9,N'Paternity leave',N'PL',N'Paid',N'')"
            strSQL = strSQL & "INSERT [dbo].[LeaveTypeTag] ([id],[leave_type],[disp_name],[pay_status],[remarks]) VALUES (10,N'Special Casual Leave',N'SCL',N'Paid',N'')"
            ' disp_name is not unique in this table (SL is also id 3, PL is 9 and 13, ML is 8 and
            ' 14, OL is 12 and 15), so only id tells the types apart.
            strSQL = strSQL & "INSERT [dbo].[LeaveTypeTag] ([id],[leave_type],[disp_name],[pay_status],[remarks]) VALUES (11,N'Special Leave',N'SL',N'Paid',N'')"
            strSQL = strSQL & "INSERT [dbo].[LeaveTypeTag] ([id],[leave_type],[disp_name],[pay_status],[remarks]) VALUES (12,N'Optional Leave',N'OL',N'Paid',N'')"
            strSQL = strSQL & "INSERT [dbo].[LeaveTypeTag] ([id],[leave_type],[disp_name],[pay_status],[remarks]) VALUES (13,N'Privilege leave',N'PL',N'Paid',N'')"
            strSQL = strSQL & "INSERT [dbo].[LeaveTypeTag] ([id],[leave_type],[disp_name],[pay_status],[remarks]) VALUES (14,N'Medical Leave',N'ML',N'Paid',N'')"
            ' Other leaves (15) is the last tag and the one that LEAVETYPE row 23, 'Other Leave',
            ' points to. Ids 1 to 15 have no gaps, so the next unused id in this table is 16.
            strSQL = strSQL & "INSERT [dbo].[LeaveTypeTag] ([id],[leave_type],[disp_name],[pay_status],[remarks]) VALUES (15,N'Other leaves',N'OL',N'Paid',N'')"

            'Employee common master
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (1,'Default Dept.','DEPARTMENT','')"
            ' Ids 1, 2 and 3 give exactly one entry each for DEPARTMENT, DESIGNATION and GRADE.
            ' After seeding, these are the only choices for those three types.
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (2,'Default Desig.','DESIGNATION','')"
            ' This literal ends with a space after the closing parenthesis. The fragments are
            ' joined directly and T-SQL ignores extra whitespace between statements, so the space
            ' has no effect.
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (3,'Default Grade','GRADE','') "
            ' Religion rows take ids 4 to 7. Rows of one tag_type are not always contiguous in id:
            ' BLOODGROUP uses 15 to 17 and then 24. Filtering by tag_type, not by an id range, is
            ' what selects one list.
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (4,'Hindu','RELIGION','') "
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (5,'Muslim','RELIGION','')"
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (6,'Sikh','RELIGION','')"
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (7,'Christian','RELIGION','')"
            ' Nationality takes ids 8 to 10. tag_type is upper case on every row of this table
            ' except 'ShiftGroup' at id 25. Whether a lookup written as 'SHIFTGROUP' finds it
            ' depends on the column's collation.
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (8,'Indian','NATIONALITY','')"
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (9,'American','NATIONALITY','')"
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (10,'Chinese','NATIONALITY','')"
            ' SOCIALSTATUS uses ids 11 to 14. These rows pass remarks as an explicit empty string,
            ' so here that column does not fall back to its default.
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (11,'General','SOCIALSTATUS','')"
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (12,'OBC','SOCIALSTATUS','')"
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (13,'SC','SOCIALSTATUS','')"
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (14,'ST','SOCIALSTATUS','')"
            ' BLOODGROUP starts here at 15. The fourth group, 'B+', is inserted later with id 24,
            ' so ordering blood groups by id puts it last, after AB+.
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (15,'O+','BLOODGROUP','')"
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (16,'O-','BLOODGROUP','')"
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (17,'AB+','BLOODGROUP','')"
            ' QUALIFICATION has only two rows, 18 and 19, and neither sets disp_name.
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (18,'BA','QUALIFICATION','')"
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (19,'MA','QUALIFICATION','')"
            ' Ids are given explicitly, so this row going in ahead of ids 20–23 does not change
            ' any key.
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (24,'B+','BLOODGROUP','')"
            ' Group 25 is what grp_master_assign below assigns shift 1 to.
            strSQL = strSQL & "insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (25,'Shift Grp','Shift Grp','ShiftGroup','')"
            ' leave_tag_id links to LeaveTypeTag.id: 20→1, 21→2, 22→3, 23→15 and 1010→5. Leave
            ' group rows use these emp_common_master ids (20, 21), not the LeaveTypeTag ids.
            strSQL = strSQL & "insert into emp_common_master (id,name,disp_name,tag_type,remarks,leave_tag_id) values (20,'Casual Leave','CL','LEAVETYPE','',1)"
            ' Earned Leave (21) is the second of the two leave types in group 1 and is allotted 15
            ' days a year there. Row 23 gives its full name again as disp_name rather than a short
            ' code.
            strSQL = strSQL & "insert into emp_common_master (id,name,disp_name,tag_type,remarks,leave_tag_id) values (21,'Earned Leave','EL','LEAVETYPE','',2)"
            ' Sick Leave (22) has no leavegroup_master row in this seed. Although it is a
            ' LEAVETYPE entry, group 1 allots nothing for it.
            strSQL = strSQL & "insert into emp_common_master (id,name,disp_name,tag_type,remarks,leave_tag_id) values (22,'Sick Leave','SL','LEAVETYPE','',3)"
            ' Other Leave (23) also has no leave group row. Together with Sick Leave and Comp-off,
            ' that leaves three of the five LEAVETYPE rows (20, 21, 22, 23, 1010) defined but not
            ' allotted to any group.
            strSQL = strSQL & "insert into emp_common_master (id,name,disp_name,tag_type,remarks,leave_tag_id) values (23,'Other Leave','Other Leave','LEAVETYPE','',15)"
            ' Comp-off takes id 1010, in the block next to the DAYSTATUS ids 1001–1007, and maps
            ' to LeaveTypeTag 5 (COFF).
            strSQL = strSQL & "insert into emp_common_master (id,name,disp_name,tag_type,remarks,leave_tag_id) values (1010,'Comp-off','Comp-off','LEAVETYPE','',5)"
            ' DAYSTATUS rows use ids 1001–1007 and leave remarks out, so that column takes
            ' whatever the table default is.
            strSQL = strSQL & "insert into emp_common_master(id,name,disp_name,tag_type) values(1001,'Weekly off-I','WO-I','DAYSTATUS')"
            ' Weekly off-II is a separate status from Weekly off-I. The category_master rows set
            ' first_weekly_off to 'Sunday' and second_weekly_off to 'None', so only one weekly off
            ' is configured in this seed.
            strSQL = strSQL & "insert into emp_common_master(id,name,disp_name,tag_type) values(1002,'Weekly off-II','WO-II','DAYSTATUS')"
            ' Holiday (1003) is the day kind that several category rule names refer to (21, 22,
            ' 26, 27 and 39). All of those rules start unapplied.
            strSQL = strSQL & "insert into emp_common_master(id,name,disp_name,tag_type) values(1003,'Holiday','H','DAYSTATUS')"
            ' Absent and Present take the adjacent ids 1004 and 1005. disp_name lengths in this
            ' block run from one letter (A, P, H) to five characters (WO-II).
            strSQL = strSQL & "insert into emp_common_master(id,name,disp_name,tag_type) values(1004,'Absent','A','DAYSTATUS')"
            strSQL = strSQL & "insert into emp_common_master(id,name,disp_name,tag_type) values(1005,'Present','P','DAYSTATUS')"
            ' On Duty (1006) uses the short name OD. The same letters appear in the OD request
            ' rules 31 and 32 of category_rules, but those tables are linked to this row only by
            ' wording, not by id.
            strSQL = strSQL & "insert into emp_common_master(id,name,disp_name,tag_type) values(1006,'On Duty','OD','DAYSTATUS')"
            ' Not Applicable (1007) closes the DAYSTATUS block. Ids 1008 and 1009 are unused, and
            ' comp-off sits at 1010.
            strSQL = strSQL & "insert into emp_common_master(id,name,disp_name,tag_type) values(1007,'Not Applicable','NA','DAYSTATUS')"
            ' RELATIONSHIP rows take ids 26 to 29, right after the shift group at 25. Only four
            ' relations are seeded, and none of them has a disp_name.
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (26,'Father','RELATIONSHIP','')"
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (27,'Mother','RELATIONSHIP','')"
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (28,'Husband','RELATIONSHIP','')"
            strSQL = strSQL & "insert into emp_common_master (id,name,tag_type,remarks) values (29,'Wife','RELATIONSHIP','')"
            ' LOANTYPE rows 30 and 31 carry the disp_name codes PL and HL. Id 31 is the highest id
            ' below 1000 in this table, so the next free id under the DAYSTATUS block is 32.
            strSQL = strSQL & "insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (30,'Personal Loan','PL','LOANTYPE','')"
            strSQL = strSQL & "insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (31,'Home Loan','HL','LOANTYPE','')"

            'Leave group
            strSQL = strSQL & "insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,leave_back_color,leave_fore_color,year_start_month,is_encash,after_probation,Auto_Credited,Monthly_Credit,Ded_Priority,max_negative_leave,Gender,DocReqDay,LapseInMonth,MaxContinue,MaxAlwdMonthly,JoinDate,LeftDate,ReqAlwd,IsTlAllocate,MaxEnCash,IsVisible,AdjustNegative,ReqPriorLeave,CompEmp_Alwd,MaxEnCash_InYear,BackupEmp_Req,bal_aftr_encash) values (1,20,'Leave Grp',12,'01/01/'+cast(year(getdate())as varchar),'No',0,'No','','#FFFFFF','#000000','01/01/1900','No','No','Yes',1,0,0,'Both',0,0,0,0,'1900-01-01 00:00:00','1900-01-01 00:00:00','No','No',0,'No','Yes',0,'Yes',0,'Yes',0)"
            ' Same group id 1 as the row above, so group 1 holds two leave types: leave_id 20
            ' (Casual Leave) and 21 (Earned Leave). Monthly credit times 12 equals total_alwd: 1 ×
            ' 12 = 12 for CL and 1.25 × 12 = 15 for EL. start_month is '01/01/' plus the current
            ' year, and day and month are both 01, so it reads as 1 January under either DMY or
            ' MDY.
            strSQL = strSQL & "insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,leave_back_color,leave_fore_color,year_start_month,is_encash,after_probation,Auto_Credited,Monthly_Credit,Ded_Priority,max_negative_leave,Gender,DocReqDay,LapseInMonth,MaxContinue,MaxAlwdMonthly,JoinDate,LeftDate,ReqAlwd,IsTlAllocate,MaxEnCash,IsVisible,AdjustNegative,ReqPriorLeave,CompEmp_Alwd,MaxEnCash_InYear,BackupEmp_Req,bal_aftr_encash) values (1,21,'Leave Grp',15,'01/01/'+cast(year(getdate())as varchar),'No',0,'No','','#FFFFFF','#000000','01/01/1900','No','No','Yes',1.25,0,0,'Both',0,0,0,0,'1900-01-01 00:00:00','1900-01-01 00:00:00','No','No',0,'No','Yes',0,'Yes',0,'Yes',0)"
            ' These rules belong to leave group 1 and are seeded with applied 0, time_value 0 and
            ' leave_id 0.
            strSQL = strSQL & "insert into leavegroup_master_rules (rule_id,applied,leave_group,applicable_date,leave_id,time_value,rule_name) values (1,0,1,'01/01/'+cast(year(getdate())as varchar),0,0,'If Person is continous late, Deduct Half Leave')"
            ' Rule 2 is the full-leave counterpart of rule 1. Both rules belong to leave group 1
            ' and share the same applicable_date, 1 January of the current year, built by string
            ' concatenation.
            strSQL = strSQL & "insert into leavegroup_master_rules (rule_id,applied,leave_group,applicable_date,leave_id,time_value,rule_name) values (2,0,1,'01/01/'+cast(year(getdate())as varchar),0,0,'If Person is continous late, Deduct Full Leave')"

            'Country, state and city
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (-1,'Select',-1,'','', '','')"
            ' All states take parent_id 39, which is the INDIA row inserted further down, so
            ' children here come before their parent.
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (1,'Andaman & Nicobar Islands',39,'STATE','', '','')"
            ' State ids 1 to 32 follow the alphabetical order of their names. Ids 33 to 37
            ' (Chhattisgarh, Uttarakhand, Jharkhand, Telangana, Others) break that order, so
            ' listing by id and listing by name give different sequences.
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (2,'ANDHRA PRADESH',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (3,'ARUNACHAL PRADESH',39,'STATE','','','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (4,'ASSAM',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (5,'BIHAR',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (6,'CHANDIGARH',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (7,'DADRA & NAGAR HAVELI',39,'STATE','','','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (8,'DAMAN & DIU',39,'STATE','', '','')"
            ' DELHI (9) is the parent of both seeded cities, Okhla (38) and Nehru Place (40). The
            ' branch row also stores 9 as its state_id.
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (9,'DELHI',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (10,'GOA',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (11,'GUJARAT',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (12,'HARYANA',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (13,'HIMACHAL PRADESH',39,'STATE','','','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (14,'JAMMU & KASHMIR',39,'STATE','','','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (15,'KARNATAKA',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (16,'KERALA',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (17,'LAKSHADWEEP',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (18,'MADHYA PRADESH',39,'STATE','','','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (19,'MAHARASHTRA',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (20,'MANIPUR',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (21,'MEGHALAYA',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (22,'MIZORAM',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (23,'NAGALAND',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (24,'ODISHA',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (25,'PONDICHERRY',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (26,'PUNJAB',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (27,'RAJASTHAN',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (28,'SIKKIM',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (29,'TAMILNADU',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (30,'TRIPURA',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (31,'UTTAR PRADESH',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (32,'WEST BENGAL',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (33,'CHHATTISGARH',39,'STATE','', '','')"
            ' Uttarakhand here and Telangana (36) are written in mixed case, as is the state at id
            ' 1, while the other state names are upper case. Under a case-sensitive collation
            ' these three sort and match differently from the rest.
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (34,'Uttarakhand',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (35,'JHARKHAND',39,'STATE','', '','')"
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (36,'Telangana',39,'STATE','', '','')"
            ' OTHERS (37) is the last state under INDIA. Id 38, directly after it, is the first
            ' city.
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (37,'OTHERS',39,'STATE','', '','')"
            ' Parent 9 is DELHI. Cities carry pin_code and std_code, while states leave both
            ' empty.
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (38,'Okhla',9,'CITY','','110020','011')"
            ' This is the only COUNTRY row and the top of the tree, with parent_id 0. Its std_code
            ' carries the prefix, while pin_code is set only on the CITY rows.
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (39,'INDIA',0,'COUNTRY','', '','+91')"
            ' The Delhi branch points at country 39, state 9 and this city 40.
            strSQL = strSQL & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (40,'Nehru Place',9,'CITY','','110019','011')"

            'Branch
            strSQL = strSQL & "insert into branch_master (id,name,addressL1,addressL2,country_id,state_id,city_id,pin_code,branch_phoneno,branch_mobileno,branch_email,remarks) values (1,'Delhi','','',39,9,40,'110019','','','','')"

            'Shift
            strSQL = strSQL & "insert into shift_master(id,name,disp_name,shift_start,shift_end,shift_minute,expected_minute,totalbreak_no,apply_month,shift_status) " & _
                "values(1,'General','General','1900-01-01 10:00:00:000','1900-01-01 18:30:00.000',510,510,1,cast(convert(varchar(10),getdate(),101) as datetime),'D')"

            'shift break detail
            strSQL = strSQL & "insert into shiftbreak_dtl(shift_id,name,start_time,end_time,total_minute,applicable_month) " & _
                                  "values(1,'BRK-1','1900-01-01 13:00:00.000','1900-01-01 13:30:00.000',30,cast(convert(varchar(10),getdate(),101) as datetime))"

            ' Links group 25 ('Shift Grp', tag ShiftGroup) to shift id 1. Shift 1 is 10:00–18:30,
            ' which is 8h30 = 510 minutes, with a 30-minute break from 13:00 to 13:30. The month
            ' text is not zero-padded: month 3 gives '<year>-3-01', the first of the current
            ' month. Calc_Month further down reaches the first of the month by subtracting DAY-1
            ' days instead; on day 17 that subtracts 16.
            strSQL = strSQL & "insert into grp_master_assign(grp_id,master_id,tag_type,applicable_month) values(25,1,'SHIFTGROUPDTL',cast(cast(year(getdate()) as varchar)+'-'+cast(month(getdate()) as varchar)+'-'+'01' as datetime))"

            'Category rules
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (1,1,0,'Duplicate Check Minute', 0,'')"
            ' In every row id equals disp_pos, and all rules start with applied 0, time_value 0
            ' and an empty deduct_value.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (2,2,0,'Consider Last IN Punch as Missed Punch', 0,'')"
            ' Rule 3 is the weekly-off half of a pair with rule 21, which words the same condition
            ' for holidays. Rule 36 refers to rule 21 by number, and all three start unapplied.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (3,3,0,'Consider Weekly-Off as Absent, if Absent before and after Weekly-Off', 0,'')"
            ' Rule 4's unit, minutes, is given only in its name; time_value itself has no unit.
            ' Rules 17 and 18 are in hours, so code reading time_value needs the rule id to know
            ' how to interpret it.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (4,4,0,'Minimum Working Period to Calculate OT (in Minute)', 0,'')"
            ' Rules 5 and 6 are the thresholds that rules 40 and 41 refer back to as Rule-5 and
            ' Rule-6. Renumbering either one breaks those names.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (5,5,0,'Treat as Early Punch, Coming before In Time (in Minute)',0,'')"
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (6,6,0,'Treat as Late Departure, after Out Time (in Minute)',0,'')"
            ' Rule 7 deducts break time. Rule 20 names shift break time separately, and rule 37
            ' gives an allowance 'exempted wrt Rule 7', so these three rules are related by their
            ' wording.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (7,7,0,'Deduct Break Time from working Hours',0,'')"
            ' Rules 8 and 9 are both work-duration thresholds in minutes: one for half day and one
            ' for absent. Both are seeded at 0 and unapplied.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (8,8,0,'Treat as Half Day, if work duration is less than (in Minute)',0,'')"
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (9,9,0,'Treat as Absent, if work duration is less than (in Minute)',0,'')"
            ' Rules 10 and 11 count late days within a month, while rules 23 and 24 count
            ' continuous late days. The leave group rules 1 and 2 use the same half and full
            ' wording for continuous lateness.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (10,10,0,'Treat as HalfDay, If Person is Late in a month more than (in Days)',0,'')"
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (11,11,0,'Treat as FullDay, If Person is Late in a month more than (in Days)',0,'')"
            ' Rules 12 and 13 hold the permitted late and early minutes. Rules 15 and 16 refer to
            ' lateness or early departure 'beyond Permitted Time', so they read against these two
            ' rules.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (12,12,0,'Maximum Late Allowed (in Minute)',0,'')"
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (13,13,0,'Maximum Early Departure Allowed (in Minute)',0,'')"
            ' Rule 14 counts present days per week for weekly-off eligibility. Rule 22 is the
            ' holiday version with the same wording.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (14,14,0,'Eligible for Weekly-Off, Present(Days), in a Week',0,'')"
            ' The names of rules 15 and 16 end in 'Deduct' but state no amount. deduct_value,
            ' seeded as '' on every row, sits beside the numeric time_value, which is seeded as 0.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (15,15,0,'If Employee Comes Late beyond Permitted Time, Deduct',0,'')"
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (16,16,0,'If Employee Departed Early beyond Permitted Time, Deduct',0,'')"
            ' This is the only rule name that mentions night shift. Its category_rules row keeps
            ' applied 0 even though category group 1 applies rule 17. The applied flag that
            ' differs per group is therefore the one held in category_master.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (17,17,0,'For Night Shift-Treat as In-Time,if Person comes prior to Shift Start-Time(in Hrs)',0,'')"
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (18,18,0,'Treat as Out-Time,if Person goes after Shift Out-Time(in Hrs)',0,'')"
            ' By its name, rule 19 is a plain on/off rule, with no unit given for time_value.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (19,19,0,'Punch not Required',0,'')"
            ' Rule 20 differs from rule 7 by naming the shift's own break. For shift 1,
            ' shiftbreak_dtl seeds that break as 13:00 to 13:30, which is 30 minutes.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (20,20,0,'Deduct Shift Break Time from working Hours (e.g. lunch break,tea break etc.)',0,'')"
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (21,21,0,'Consider Holiday as Absent, if Absent before and after Holiday',0,'')"
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (22,22,0,'Eligible for Holiday, Present(Days), in a Week',0,'')"
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (23,23,0,'Treat as HalfDay, If Person is Continuous Late more than (in days)',0,'')"
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (24,24,0,'Treat as FullDay, If Person is Continuous Late more than (in days)',0,'')"
            ' Rules 25 and 26 concern weekly offs and holidays in relation to leave. Like every
            ' rule in this table, they start unapplied.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (25,25,0,'Deduct Weekly-Off from Leave',0,'')"
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (26,26,0,'Deduct Holiday from Leave',0,'')"
            ' Rule 27 is the overtime rule for weekly offs and holidays. Rule 39 covers the same
            ' days plus leave for working-hour credit, and rule 4 names a minimum working period
            ' for OT.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (27,27,0,'Treat as Over Time, if working on Weekly-Off/Holiday',0,'')"
            ' Rule 28's condition 'if Autoshift applicable' matches the category_master rule 104,
            ' 'Auto Shift Allowed ?', which is seeded with applied 0.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (28,28,0,'Maximum punches allowed in a Shift (if Autoshift applicable)',0,'')"
            ' Rules 29 to 31 are parallel auto-approval switches, one each for attendance, leave
            ' requests and OD requests from mobile or web.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (29,29,0,'Attendance auto approval from mobile/web',0,'')"
            ' From rule 30 on, literals carry the N prefix. The text is plain ASCII either way.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) VALUES (30, 30, 0, N'Leave Request auto approval from mobile/web', 0, N'')"
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) VALUES (31, 31, 0, N'OD Request auto approval from mobile/web', 0, N'')"
            ' Rule 32 pairs OD requests with mobile attendance. Rules 34 and 35 likewise tie
            ' attendance marking to tours.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) VALUES (32, 32, 0, N'OD Request with mobile attendance', 0, N'')"
            ' Rule 33 names a minimum stay in the office before an out punch, but its text gives
            ' no unit.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) VALUES (33, 33, 0, N'Minimum Time Duration require to stay in Office for OutPunch', 0, N'')"
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) VALUES (34, 34, 0, N'Mark attendance with tour', 0, N'')"
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) VALUES (35, 35, 0, N'Mark attendance in tour departure and arrival', 0, N'')"
            ' Rule names cite other rules by id (Rule21 here, Rule 7, Rule-5 and Rule-6 below).
            ' Renumbering category_rules leaves that text pointing at the wrong rows.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) VALUES (36, 36, 0, N'Consider WO as Absent, if Absent before and after (WO-Holiday are consecutive, Rule21 off)', 0, N'')"
            ' Rule 37 is in minutes by its name. It is tied to rule 7 only through the text 'wrt
            ' Rule 7'.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) VALUES (37, 37, 0, N'Allowed Break Minute (Exempted wrt Rule 7)', 0, N'')"
            ' Rule 38 is the only rule whose name says yearly. Other names count in minutes,
            ' hours, days per month or days per week.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) VALUES (38, 38, 0, N'Special holiday allowed days (yearly)', 0, N'')"
            ' Rule 39 is the working-hours counterpart of rule 27 and also covers leave days, not
            ' only weekly offs and holidays.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) VALUES (39, 39, 0, N'Treat Shift Hours as Working Hour, if working on Weekly-Off/Holiday/Leave', 0, N'')"
            ' Ids 1 to 41 in category_rules have no gaps, so a new rule here would take 42. Ids
            ' 101 to 106 are already used as rule_id values in category_master.
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) VALUES (40, 40, 0, N'Do not treat early arrival in Work Hrs, if less than required in (Rule-5)', 0, N'')"
            strSQL = strSQL & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) VALUES (41, 41, 0, N'Do not treat late Departure in Work Hrs, if less than required in (Rule-6)', 0, N'')"

            'Category master
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),1,1,0,'Duplicate Check Minute',0,'','','Sunday','None','01/01/1900',0)"
            ' Category 1 gets one row per rule, all with the same id and name, so a rule is
            ' identified by id plus rule_id. rule_name repeats the category_rules text and must be
            ' kept in step with it. Style 102 gives yyyy.mm.dd, so applicable_date is today at
            ' midnight.
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),2,2,0,'Consider Last IN Punch as Missed Punch',0,'','','Sunday','None','01/01/1900',0)"
            ' This row copies rule 3 from category_rules. Every group 1 row repeats
            ' first_weekly_off 'Sunday', second_weekly_off 'None', att_start_date '01/01/1900' and
            ' probation_month 0. These group-level settings are therefore stored once per rule
            ' row, not once per group.
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),3,3,0,'Consider Weekly-Off as Absent, if Absent before and after Weekly-Off',0,'','','Sunday','None','01/01/1900',0)"
            ' Rule 4 is copied with applied 0 and time_value 0, the same values as its
            ' category_rules template.
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),4,4,0,'Minimum Working Period to Calculate OT (in Minute)',0,'','','Sunday','None','01/01/1900',0)"
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),5,5,0,'Treat as Early Punch, Coming before In Time (in Minute)',0,'','','Sunday','None','01/01/1900',0)"
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),6,6,0,'Treat as Late Departure, after Out Time (in Minute)',0,'','','Sunday','None','01/01/1900',0)"
            ' Rule 7 is seeded here and rule 20 further down. Both deduct breaks, and both are off
            ' in group 1.
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),7,7,0,'Deduct Break Time from working Hours',0,'','','Sunday','None','01/01/1900',0)"
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),8,8,0,'Treat as Half Day, if work duration is less than (in Minute)',0,'','','Sunday','None','01/01/1900',0)"
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),9,9,0,'Treat as Absent, if work duration is less than (in Minute)',0,'','','Sunday','None','01/01/1900',0)"
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),10,10,0,'Treat as HalfDay, If Person is Late in a month more than (in Days)',0,'','','Sunday','None','01/01/1900',0)"
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),11,11,0,'Treat as FullDay, If Person is Late in a month more than (in Days)',0,'','','Sunday','None','01/01/1900',0)"
            ' Rule 12's time_value of 0 is the seeded number of permitted late minutes for group
            ' 1.
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),12,12,0,'Maximum Late Allowed (in Minute)',0,'','','Sunday','None','01/01/1900',0)"
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),13,13,0,'Maximum Early Departure Allowed (in Minute)',0,'','','Sunday','None','01/01/1900',0)"
            ' Rule 14's value is counted in days per week by its name, and it is seeded as 0.
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),14,14,0,'Eligible for Weekly-Off, Present(Days), in a Week',0,'','','Sunday','None','01/01/1900',0)"
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),15,15,0,'If Employee Comes Late beyond Permitted Time, Deduct',0,'','','Sunday','None','01/01/1900',0)"
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),16,16,0,'If Employee Departed Early beyond Permitted Time, Deduct',0,'','','Sunday','None','01/01/1900',0)"
            ' One of only three applied rows in group 1, along with rule 18 and rule 102. Its
            ' time_value 2 is in hours, as the rule name says.
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),17,17,1,'For Night Shift-Treat as In-Time,if Person comes prior to Shift Start-Time(in Hrs)',2,'','','Sunday','None','01/01/1900',0)"
            ' Applied with time_value 5, in hours per the rule name.
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),18,18,1,'Treat as Out-Time,if Person goes after Shift Out-Time(in Hrs)',5,'','','Sunday','None','01/01/1900',0)"
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),19,19,0,'Punch not Required',0,'','','Sunday','None','01/01/1900',0)"
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),20,20,0,'Deduct Shift Break Time from working Hours (e.g. lunch break,tea break etc.)',0,'','','Sunday','None','01/01/1900',0)"
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),21,21,0,'Consider Holiday as Absent, if Absent before and after Holiday',0,'','','Sunday','None','01/01/1900',0)"
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),22,22,0,'Eligible for Holiday, Present(Days), in a Week',0,'','','Sunday','None','01/01/1900',0)"
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),23,23,0,'Treat as HalfDay, If Person is Continuous Late more than (in days)',0,'','','Sunday','None','01/01/1900',0)"
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),24,24,0,'Treat as FullDay, If Person is Continuous Late more than (in days)',0,'','','Sunday','None','01/01/1900',0)"
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),25,25,0,'Deduct Weekly-Off from Leave',0,'','','Sunday','None','01/01/1900',0)"
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),26,26,0,'Deduct Holiday from Leave',0,'','','Sunday','None','01/01/1900',0)"
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),27,27,0,'Treat as Over Time, if working on Weekly-Off/Holiday',0,'','','Sunday','None','01/01/1900',0)"
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),28,28,0,'Maximum punches allowed in a Shift (if Autoshift applicable)',0,'','','Sunday','None','01/01/1900',0)"
            ' Rule ids 101–106 exist only in category_master, not in category_rules.
            ' category_rules rows 29–41 have no category_master row for group 1.
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),101,101,0,'Out Time - Shift End Time',0,'','','Sunday','None','01/01/1900',0)"
            ' Among 101–103 only 102 is applied.
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),102,102,1,'Working Hours - Shift Hours',0,'','','Sunday','None','01/01/1900',0)"
            ' Rule 103 combines early coming with late going, per its name. It stays off, while
            ' 102 is the one option of this block that is on.
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),103,103,0,'Early Coming + Late Going',0,'','','Sunday','None','01/01/1900',0)"
            ' Rule 104 'Auto Shift Allowed ?' is the auto shift that rule 28's name depends on.
            ' Both start off.
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),104,104,0,'Auto Shift Allowed ?',0,'','','Sunday','None','01/01/1900',0)"
            ' Rules 105 and 106 name early and late minutes allowed around the shift start, which
            ' is 10:00 for shift 1. Both are 0 and unapplied.
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),105,105,0,'Early minute allowed for shift start',0,'','','Sunday','None','01/01/1900',0)"
            strSQL = strSQL & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date,probation_month) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),106,106,0,'Late minute allowed for shift start',0,'','','Sunday','None','01/01/1900',0)"

            'Allowance master
            strSQL = strSQL & "insert into [allowance_master] ([id],[disp_pos],[name],[tag_type],[calculation_base],[calculation_style],[on_heads],[percentage_value],[every_month],[mode_of_payment],[show_in_ctc],[round_off],[tds_applicable],[pf_applicable],[esic_applicable],[taxable_applicable],[bonus_applicable],[gratuity_applicable],formula_id,disp_name,is_active,cdate,mdate,cuser,muser,remarks,Encash_applicable,show_in_payscale) VALUES (1,1,N'Basic',N'E',N'Monthly',N'Amount',N'',CAST(0.00 AS Decimal(10,2)),N'Yes',N'Cash',N'Yes',N'Normal',N'Basic', N'Yes',N'Yes',N'Yes',N'Yes',N'Yes',N'',N'Basic',1,getdate(),'1900-01-01',1,0,'',N'Yes',N'No')"
            ' Hra is the only Percent head. The pay group row therefore gets 50 for it, and every
            ' other head starts at 0.
            strSQL = strSQL & "insert into [allowance_master] ([id],[disp_pos],[name],[tag_type],[calculation_base],[calculation_style],[on_heads],[percentage_value],[every_month],[mode_of_payment],[show_in_ctc],[round_off],[tds_applicable],[pf_applicable],[esic_applicable],[taxable_applicable],[bonus_applicable],[gratuity_applicable],formula_id,disp_name,is_active,cdate,mdate,cuser,muser,remarks,Encash_applicable,show_in_payscale) VALUES (2,2,N'Hra',N'E',N'Monthly',N'Percent',N'Basic',CAST(50.00 AS Decimal(10,2)),N'Yes',N'Cash',N'Yes',N'Normal',N'HRA',N'No',N'No',N'No',N'No',N'No',N'',N'HRA',1,getdate(),'1900-01-01',1,0,'',N'Yes',N'No')"
            ' Conveyance (3) is a plain Amount head, so its General pay group row gets amount 0.
            ' Ids 1 to 5 are earnings with Encash_applicable 'Yes', and every other head has 'No'.
            strSQL = strSQL & "insert into [allowance_master] ([id],[disp_pos],[name],[tag_type],[calculation_base],[calculation_style],[on_heads],[percentage_value],[every_month],[mode_of_payment],[show_in_ctc],[round_off],[tds_applicable],[pf_applicable],[esic_applicable],[taxable_applicable],[bonus_applicable],[gratuity_applicable],formula_id,disp_name,is_active,cdate,mdate,cuser,muser,remarks,Encash_applicable,show_in_payscale) VALUES (3,3,N'Conveyance',N'E',N'Monthly',N'Amount',N'',CAST(0.00 AS Decimal(10,2)),N'Yes',N'Cash',N'Yes',N'Normal',N'Conveyance',N'No',N'No',N'No',N'No',N'No',N'',N'Conveyance',1,getdate(),'1900-01-01',1,0,'',N'Yes',N'No')"
            ' Spl. Allow. has every_month 'Yes', as do Basic, Hra and Conveyance. Other Allow. (5)
            ' is the first earning seeded with 'No'.
            strSQL = strSQL & "insert into [allowance_master] ([id],[disp_pos],[name],[tag_type],[calculation_base],[calculation_style],[on_heads],[percentage_value],[every_month],[mode_of_payment],[show_in_ctc],[round_off],[tds_applicable],[pf_applicable],[esic_applicable],[taxable_applicable],[bonus_applicable],[gratuity_applicable],formula_id,disp_name,is_active,cdate,mdate,cuser,muser,remarks,Encash_applicable,show_in_payscale) VALUES (4,4,N'Spl. Allow.',N'E',N'Monthly',N'Amount',N'',CAST(0.00 AS Decimal(10,2)),N'Yes',N'Cash',N'Yes',N'Normal',N'None',N'No',N'No',N'No',N'No',N'No',N'',N'Spl. Allow.',1,getdate(),'1900-01-01',1,0,'',N'Yes',N'No')"
            ' Other Allow. has an id below 1000, so it enters the pay group despite every_month
            ' 'No'. The General group ends up with six heads, ids 1, 2, 3, 4, 5 and 7, with
            ' amounts 0, 50, 0, 0, 0 and 0.
            strSQL = strSQL & "insert into [allowance_master] ([id],[disp_pos],[name],[tag_type],[calculation_base],[calculation_style],[on_heads],[percentage_value],[every_month],[mode_of_payment],[show_in_ctc],[round_off],[tds_applicable],[pf_applicable],[esic_applicable],[taxable_applicable],[bonus_applicable],[gratuity_applicable],formula_id,disp_name,is_active,cdate,mdate,cuser,muser,remarks,Encash_applicable,show_in_payscale) VALUES (5,5,N'Other Allow.',N'E',N'Monthly',N'Amount',N'',CAST(0.00 AS Decimal(10,2)),N'No',N'Cash',N'Yes',N'Normal',N'None',N'No',N'No',N'No',N'No',N'No',N'',N'Other Allow.',1,getdate(),'1900-01-01',1,0,'',N'Yes',N'No')"
            ' Heads from this one on use ids of 1000 and above. The pay group insert only takes
            ' ids below 1000, so Over Time, Bonus, Leave Encash, Arrear, Gratuity and Ex-Gratia
            ' stay out of it.
            strSQL = strSQL & "insert into [allowance_master] ([id],[disp_pos],[name],[tag_type],[calculation_base],[calculation_style],[on_heads],[percentage_value],[every_month],[mode_of_payment],[show_in_ctc],[round_off],[tds_applicable],[pf_applicable],[esic_applicable],[taxable_applicable],[bonus_applicable],[gratuity_applicable],formula_id,disp_name,is_active,cdate,mdate,cuser,muser,remarks,Encash_applicable,show_in_payscale) VALUES (1006,6,N'Over Time',N'E',N'Monthly',N'Amount',N'',CAST(0.00 AS Decimal(10,2)),N'Yes',N'Cash',N'Yes',N'Normal',N'None',N'No',N'No',N'No',N'No',N'No',N'',N'OT',1,getdate(),'1900-01-01',1,0,'',N'No',N'No')"
            ' Bonus (1007), like Over Time, has show_in_ctc 'Yes'. Heads 1009 to 1012 have 'No'.
            strSQL = strSQL & "insert into [allowance_master] ([id],[disp_pos],[name],[tag_type],[calculation_base],[calculation_style],[on_heads],[percentage_value],[every_month],[mode_of_payment],[show_in_ctc],[round_off],[tds_applicable],[pf_applicable],[esic_applicable],[taxable_applicable],[bonus_applicable],[gratuity_applicable],formula_id,disp_name,is_active,cdate,mdate,cuser,muser,remarks,Encash_applicable,show_in_payscale) VALUES (1007,7,N'Bonus',N'E',N'Monthly',N'Amount',N'',CAST(0.00 AS Decimal(10,2)),N'No',N'Cash',N'Yes',N'Normal',N'None',N'No',N'No',N'No',N'No',N'No',N'',N'Bonus',1,getdate(),'1900-01-01',1,0,'',N'No',N'No')"
            ' Leave Encash takes id 1009 while its disp_pos is 8. Id 1008 is Professional Tax, a
            ' deduction, so ids in the 1000s are shared by earnings and deductions and do not
            ' group by tag_type.
            strSQL = strSQL & "insert into [allowance_master] ([id],[disp_pos],[name],[tag_type],[calculation_base],[calculation_style],[on_heads],[percentage_value],[every_month],[mode_of_payment],[show_in_ctc],[round_off],[tds_applicable],[pf_applicable],[esic_applicable],[taxable_applicable],[bonus_applicable],[gratuity_applicable],formula_id,disp_name,is_active,cdate,mdate,cuser,muser,remarks,Encash_applicable,show_in_payscale) VALUES (1009,8,N'Leave Encash',N'E',N'Monthly',N'Amount',N'',CAST(0.00 AS Decimal(10,2)),N'No',N'Cash',N'No',N'Normal',N'No',N'No',N'No',N'No',N'No',N'No',N'',N'Leave Encash',1,getdate(),'1900-01-01',1,0,'',N'No',N'No')"
            strSQL = strSQL & "insert into [allowance_master] ([id],[disp_pos],[name],[tag_type],[calculation_base],[calculation_style],[on_heads],[percentage_value],[every_month],[mode_of_payment],[show_in_ctc],[round_off],[tds_applicable],[pf_applicable],[esic_applicable],[taxable_applicable],[bonus_applicable],[gratuity_applicable],formula_id,disp_name,is_active,cdate,mdate,cuser,muser,remarks,Encash_applicable,show_in_payscale) VALUES (1010,9,N'Arrear',N'E',N'Monthly',N'Amount',N'',CAST(0.00 AS Decimal(10,2)),N'No',N'Cash',N'No',N'Normal',N'No',N'No',N'No',N'No',N'No',N'No',N'',N'Arrear',1,getdate(),'1900-01-01',1,0,'',N'No',N'No')"
            strSQL = strSQL & "insert into [allowance_master] ([id],[disp_pos],[name],[tag_type],[calculation_base],[calculation_style],[on_heads],[percentage_value],[every_month],[mode_of_payment],[show_in_ctc],[round_off],[tds_applicable],[pf_applicable],[esic_applicable],[taxable_applicable],[bonus_applicable],[gratuity_applicable],formula_id,disp_name,is_active,cdate,mdate,cuser,muser,remarks,Encash_applicable,show_in_payscale) VALUES (1011,10,N'Gratuity',N'E',N'Monthly',N'Amount',N'',CAST(0.00 AS Decimal(10,2)),N'No',N'Cash',N'No',N'Normal',N'No',N'No',N'No',N'No',N'No',N'No',N'',N'Gratuity',1,getdate(),'1900-01-01',1,0,'',N'No',N'No')"
            ' Ex-Gratia (1012) is the highest head id. Below 1000, ids 1 to 5 and 7 are taken,
            ' which leaves 6 free.
            strSQL = strSQL & "insert into [allowance_master] ([id],[disp_pos],[name],[tag_type],[calculation_base],[calculation_style],[on_heads],[percentage_value],[every_month],[mode_of_payment],[show_in_ctc],[round_off],[tds_applicable],[pf_applicable],[esic_applicable],[taxable_applicable],[bonus_applicable],[gratuity_applicable],formula_id,disp_name,is_active,cdate,mdate,cuser,muser,remarks,Encash_applicable,show_in_payscale) VALUES (1012,11,N'Ex-Gratia',N'E',N'Monthly',N'Amount',N'',CAST(0.00 AS Decimal(10,2)),N'No',N'Cash',N'No',N'Normal',N'No',N'No',N'No',N'No',N'No',N'No',N'',N'Ex-Gratia',1,getdate(),'1900-01-01',1,0,'',N'No',N'No')"
            ' Deductions (tag D) restart disp_pos at 1, so disp_pos orders heads within a
            ' tag_type, not across the table. These deduction ids are also 1000 and above and stay
            ' out of the pay group.
            strSQL = strSQL & "insert into [allowance_master] ([id],[disp_pos],[name],[tag_type],[calculation_base],[calculation_style],[on_heads],[percentage_value],[every_month],[mode_of_payment],[show_in_ctc],[round_off],[tds_applicable],[pf_applicable],[esic_applicable],[taxable_applicable],[bonus_applicable],[gratuity_applicable],formula_id,disp_name,is_active,cdate,mdate,cuser,muser,remarks,Encash_applicable,show_in_payscale) VALUES (1001,1,N'EPF',N'D',N'Monthly',N'Amount',N'',CAST(0.00 AS Decimal(10,2)),N'No',N'Cash',N'No',N'Upper',N'No',N'No',N'No',N'No',N'No',N'No',N'',N'PF',1,getdate(),'1900-01-01',1,0,'',N'No',N'No')"
            ' allowance_master holds no percentage for EPF or ESIC, since both are Amount heads at
            ' 0.00. The figures seeded for them, such as 12.00 and 0.75, are in pf_setting and
            ' esic_config further down.
            strSQL = strSQL & "insert into [allowance_master] ([id],[disp_pos],[name],[tag_type],[calculation_base],[calculation_style],[on_heads],[percentage_value],[every_month],[mode_of_payment],[show_in_ctc],[round_off],[tds_applicable],[pf_applicable],[esic_applicable],[taxable_applicable],[bonus_applicable],[gratuity_applicable],formula_id,disp_name,is_active,cdate,mdate,cuser,muser,remarks,Encash_applicable,show_in_payscale) VALUES (1002,2,N'ESIC',N'D',N'Monthly',N'Amount',N'',CAST(0.00 AS Decimal(10,2)),N'No',N'Cash',N'No',N'Upper',N'No',N'No',N'No',N'No',N'No',N'No',N'',N'ESI',1,getdate(),'1900-01-01',1,0,'',N'No',N'No')"
            strSQL = strSQL & "insert into [allowance_master] ([id],[disp_pos],[name],[tag_type],[calculation_base],[calculation_style],[on_heads],[percentage_value],[every_month],[mode_of_payment],[show_in_ctc],[round_off],[tds_applicable],[pf_applicable],[esic_applicable],[taxable_applicable],[bonus_applicable],[gratuity_applicable],formula_id,disp_name,is_active,cdate,mdate,cuser,muser,remarks,Encash_applicable,show_in_payscale) VALUES (1003,3,N'Voluntary PF',N'D',N'Monthly',N'Amount',N'',CAST(0.00 AS Decimal(10,2)),N'No',N'Cash',N'No',N'Upper',N'No',N'No',N'No',N'No',N'No',N'No',N'',N'VPF',1,getdate(),'1900-01-01',1,0,'',N'No',N'No')"
            ' Deductions 1001 to 1008 all use round_off 'Upper' and every_month 'No'. The
            ' deduction 'Other' (7) uses 'Normal'.
            strSQL = strSQL & "insert into [allowance_master] ([id],[disp_pos],[name],[tag_type],[calculation_base],[calculation_style],[on_heads],[percentage_value],[every_month],[mode_of_payment],[show_in_ctc],[round_off],[tds_applicable],[pf_applicable],[esic_applicable],[taxable_applicable],[bonus_applicable],[gratuity_applicable],formula_id,disp_name,is_active,cdate,mdate,cuser,muser,remarks,Encash_applicable,show_in_payscale) VALUES (1004,4,N'Advance',N'D',N'Monthly',N'Amount',N'',CAST(0.00 AS Decimal(10,2)),N'No',N'Cash',N'No',N'Upper',N'No',N'No',N'No',N'No',N'No',N'No',N'',N'Advance',1,getdate(),'1900-01-01',1,0,'',N'No',N'No')"
            strSQL = strSQL & "insert into [allowance_master] ([id],[disp_pos],[name],[tag_type],[calculation_base],[calculation_style],[on_heads],[percentage_value],[every_month],[mode_of_payment],[show_in_ctc],[round_off],[tds_applicable],[pf_applicable],[esic_applicable],[taxable_applicable],[bonus_applicable],[gratuity_applicable],formula_id,disp_name,is_active,cdate,mdate,cuser,muser,remarks,Encash_applicable,show_in_payscale) VALUES (1005,5,N'Loan',N'D',N'Monthly',N'Amount',N'',CAST(0.00 AS Decimal(10,2)),N'No',N'Cash',N'No',N'Upper',N'No',N'No',N'No',N'No',N'No',N'No',N'',N'Loan',1,getdate(),'1900-01-01',1,0,'',N'No',N'No')"
            ' Professional Tax takes id 1008, after Over Time (1006) and Bonus (1007) in id order,
            ' while its disp_pos among deductions is 6.
            strSQL = strSQL & "insert into [allowance_master] ([id],[disp_pos],[name],[tag_type],[calculation_base],[calculation_style],[on_heads],[percentage_value],[every_month],[mode_of_payment],[show_in_ctc],[round_off],[tds_applicable],[pf_applicable],[esic_applicable],[taxable_applicable],[bonus_applicable],[gratuity_applicable],formula_id,disp_name,is_active,cdate,mdate,cuser,muser,remarks,Encash_applicable,show_in_payscale) VALUES (1008,6,N'Professional Tax',N'D',N'Monthly',N'Amount',N'',CAST(0.00 AS Decimal(10,2)),N'No',N'Cash',N'No',N'Upper',N'No',N'No',N'No',N'No',N'No',N'No',N'',N'PT',1,getdate(),'1900-01-01',1,0,'',N'No',N'No')"
            ' 'Other' is a deduction with id 7, below 1000, so unlike the other deductions it is
            ' included in the General pay group. Its disp_pos 8 comes after Professional Tax at 6.
            strSQL = strSQL & "insert into [allowance_master] ([id],[disp_pos],[name],[tag_type],[calculation_base],[calculation_style],[on_heads],[percentage_value],[every_month],[mode_of_payment],[show_in_ctc],[round_off],[tds_applicable],[pf_applicable],[esic_applicable],[taxable_applicable],[bonus_applicable],[gratuity_applicable],formula_id,disp_name,is_active,cdate,mdate,cuser,muser,remarks,Encash_applicable,show_in_payscale) VALUES (7,8,N'Other',N'D',N'Monthly',N'Amount',N'',CAST(0.00 AS Decimal(10,2)),N'No',N'Cash',N'Yes',N'Normal',N'None',N'No',N'No',N'No',N'No',N'No',N'',N'Other',1,getdate(),'1900-01-01',1,0,'',N'No',N'No')"
            ' Ties head 2 (Hra, Percent on 'Basic') to head 1 (Basic). At 50.00 percent, a Basic
            ' of 20000 gives an HRA of 10000. The General pay group that follows takes every head
            ' with id below 1000. It stores percentage_value for Percent heads (50 for HRA) and 0
            ' for the rest, with the start of the current month as app_date.
            strSQL = strSQL & "insert into mstformula_tra(master_id,alw_id,master_tag) values (2,1,N'E')"

            'Pay group
            strSQL = strSQL & "insert into paygroup_master(id,grp_name,app_date,alw_id,amount,is_calday,is_fixed,fixed_days,remarks,is_active,cdate,mdate,cuser,muser) select 1,'General',cast(cast(year(getdate()) as varchar)+'-'+cast(month(getdate()) as varchar)+'-'+'01' as datetime),a.id,case a.calculation_style when 'Percent' then a.percentage_value else 0 end,1,0,0,'',1,getdate(),cast('' as datetime),1,0 from allowance_master as a where a.id<1000"

            'Company rules
            strSQL = strSQL & "insert into company_rules (id,disp_pos,name,value) values (1,1,'Display Company','')"
            ' value starts empty for all three rules. The per-company settings are in
            ' company_rules_tra below.
            strSQL = strSQL & "insert into company_rules (id,disp_pos,name,value) values (2,2,'Separate In-Out Machine','')"
            strSQL = strSQL & "insert into company_rules (id,disp_pos,name,value) values (3,3,'Same In-Out Machine','')"
            ' Transaction rows exist for company 1 and rules 2 and 3 only. Rule 1 ('Display
            ' Company') has no row.
            strSQL = strSQL & "insert into company_rules_tra (comp_id,rule_id,disp_pos,applied,value) values (1,2,2,0,'No')"
            strSQL = strSQL & "insert into company_rules_tra (comp_id,rule_id,disp_pos,applied,value) values (1,3,3,0,'No')"

            'Letter templates
            strSQL = strSQL & "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (1,'Late Arrival Datewise',cast(convert(varchar(10),getdate(),101) as datetime),cast(convert(varchar(10),getdate(),101) as datetime),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you arriving late to work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would arrive to work on time. Yet my records show that you were late on the following dates.'+char(13)+'Date : <From Date>          Late Minute : <shift_late_minute>  '+char(13)+''+char(13)+'Acknowledgment '+char(13)+'Your signature below serves as confirmation that you reviewed this memo.'+char(13)+''+char(13)+'Date:                          Supervisor                        Employee  '+char(13)+''+char(13)+'Thanks & Regards','for late arrival employees')"
            ' char(13) adds a carriage return only, with no line feed. Angle-bracket tokens such
            ' as <From Date> and <To Date> are stored as literal text. from_date and to_date are
            ' both today's date.
            strSQL = strSQL & "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (2,'Late Arrival Continuous',cast(convert(varchar(10),getdate(),101) as datetime),cast(convert(varchar(10),getdate(),101) as datetime),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you arriving late to work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would arrive to work on time. Yet my records show that you were late on the following dates.'+char(13)+'From Date: <From Date>          To Date : <To Date>  '+char(13)+''+char(13)+'Acknowledgment '+char(13)+'Your signature below serves as confirmation that you reviewed this memo.'+char(13)+''+char(13)+'Date:                          Supervisor                        Employee  '+char(13)+''+char(13)+'Thanks & Regards','for late arrival employees')"
            ' The early-departure template uses the token <early_dep_minute> where the late one
            ' uses <shift_late_minute>. The token set depends on the template, so code that fills
            ' them has to handle each template's own tokens.
            strSQL = strSQL & "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (3,'Early Departure Datewise',cast(convert(varchar(10),getdate(),101) as datetime),cast(convert(varchar(10),getdate(),101) as datetime),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you going early from work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would Leave on time. Yet my records show that you were gone early on the following date.'+char(13)+'Date : <From Date>          Early Minutes: <early_dep_minute>  '+char(13)+''+char(13)+'Acknowledgment '+char(13)+'Your signature below serves as confirmation that you reviewed this memo.'+char(13)+''+char(13)+'Date:                          Supervisor                        Employee  '+char(13)+''+char(13)+'Thanks & Regards','for early departure employees')"
            ' Template 4 pairs with 3 the way 2 pairs with 1. Datewise rows show one date plus a
            ' minute figure, and Continuous rows show a From/To range.
            strSQL = strSQL & "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (4,'Early Departure Continuous',cast(convert(varchar(10),getdate(),101) as datetime),cast(convert(varchar(10),getdate(),101) as datetime),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you going early from work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would Leave on time. Yet my records show that you were gone early on the following period.'+char(13)+'From Date : <From Date>          To Date : <To Date>   '+char(13)+''+char(13)+'Acknowledgment '+char(13)+'Your signature below serves as confirmation that you reviewed this memo.'+char(13)+''+char(13)+'Date:                          Supervisor                        Employee  '+char(13)+''+char(13)+'Thanks & Regards','for early departure employees')"
            ' Absenteeism Datewise (5) carries only <From Date> and has no minute token.
            strSQL = strSQL & "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (5,'Absenteeism Datewise',cast(convert(varchar(10),getdate(),101) as datetime),cast(convert(varchar(10),getdate(),101) as datetime),'This letter serves as an official verbal warning for absenteeism. I spoke with you about you being absent and the impact it has on the department. At that time you assured me that you would take steps to ensure you to be regular. Yet my records show that you were absent on the following date.'+char(13)+'Date : <From Date>  '+char(13)+''+char(13)+'Acknowledgment '+char(13)+'Your signature below serves as confirmation that you reviewed this memo.'+char(13)+''+char(13)+'Date:                          Supervisor                        Employee  '+char(13)+''+char(13)+'Thanks & Regards','for absentees employees')"
            ' Absentees Continuous (6) is the last letter template. remarks is the same within
            ' each pair, so it marks the category, and name marks the Datewise or Continuous
            ' variant.
            strSQL = strSQL & "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (6,'Absentees Continuous',cast(convert(varchar(10),getdate(),101) as datetime),cast(convert(varchar(10),getdate(),101) as datetime),'This letter serves as an official verbal warning for absenteeism. I spoke with you about you being absent and the impact it has on the department. At that time you assured me that you would take steps to ensure you to be regular. Yet my records show that you were absent on the following period.'+char(13)+'From Date : <From Date>          To Date : <To Date>  '+char(13)+''+char(13)+'Acknowledgment '+char(13)+'Your signature below serves as confirmation that you reviewed this memo.'+char(13)+''+char(13)+'Date:                          Supervisor                        Employee  '+char(13)+''+char(13)+'Thanks & Regards','for absentees employees')"

            'Application config
            strSQL = strSQL & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(1,1,0,'Automatic Reporting System','No')"
            ' All fourteen settings start unapplied with value 'No'. disp_pos equals id.
            strSQL = strSQL & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(2,2,0,'Automatic SMS on Real Time Attendance','No')"
            ' Ids 2 to 13 come in SMS and Email pairs. Real-time attendance is 2 and 3; late
            ' arrival, early departure, absent, leave and on duty are SMS at 4 to 8 and Email at 9
            ' to 13.
            strSQL = strSQL & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(3,3,0,'Automatic Email on Real Time Attendance','No')"
            strSQL = strSQL & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(4,4,0,'Automatic SMS on Late Arrival','No')"
            strSQL = strSQL & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(5,5,0,'Automatic SMS on Late Early Departure','No')"
            strSQL = strSQL & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(6,6,0,'Automatic SMS on Absent','No')"
            strSQL = strSQL & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(7,7,0,'Automatic SMS on Leave','No')"
            strSQL = strSQL & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(8,8,0,'Automatic SMS on On Duty','No')"
            strSQL = strSQL & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(9,9,0,'Automatic Email on Late Arrival','No')"
            strSQL = strSQL & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(10,10,0,'Automatic Email on Late Early Departure','No')"
            strSQL = strSQL & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(11,11,0,'Automatic Email on Absent','No')"
            strSQL = strSQL & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(12,12,0,'Automatic Email on Leave','No')"
            ' The on-duty names differ in form between channels, 'Automatic SMS on On Duty' at 8
            ' and 'Automatic Email On Duty' here. A lookup by name has to use each exact string.
            strSQL = strSQL & "insert Into [App_Config] (id, disp_pos, applied, name, value) values (13,13,0,'Automatic Email On Duty','No')"
            ' Unlike the rows above, this one names the table in lower case.
            strSQL = strSQL & "insert into [app_config] (id, disp_pos, applied, name, value) values(14,14,0,'Automatic Download Device Data','No')"

            'Email and SMS templates
            strSQL = strSQL & "INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[Process_name],[Template_tag],[Process_Tag],[mailheader],[remarks]) VALUES(1,'Late Arrival','Late Arr.','Attendance Details','Late Arrival','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','')"
            ' Email rows 1–6 all carry the same token list, including <<Late Arrival Minute>> on
            ' the non-late templates.
            strSQL = strSQL & "INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[Process_name],[Template_tag],[Process_Tag],[mailheader],[remarks]) VALUES(2,'Early Departure','Early Dep','Attendance Details','Early Departure','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','')"
            ' The Absent email row (3) has short_name 'abs', while its SMS twin (7) uses 'Absent'.
            ' short_name values do not line up between channels.
            strSQL = strSQL & "INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[Process_name],[Template_tag],[Process_Tag],[mailheader],[remarks]) VALUES(3,'Absent','abs','Attendance Details','Absent','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','')"
            strSQL = strSQL & "INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[Process_name],[Template_tag],[Process_Tag],[mailheader],[remarks]) VALUES(4,'Present','Prese','Attendance Details','Present','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','')"
            ' name 'Onduty' and Template_tag 'OnDuty' differ in capitalisation. Under a
            ' case-sensitive collation, a match must use the exact spelling of the column it
            ' reads.
            strSQL = strSQL & "INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[Process_name],[Template_tag],[Process_Tag],[mailheader],[remarks]) VALUES(5,'Onduty','OD','Attendance Details','OnDuty','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','')"
            strSQL = strSQL & "INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[Process_name],[Template_tag],[Process_Tag],[mailheader],[remarks]) VALUES(6,'Leave Notify','Leave','Attendance Details','Leave','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','')"
            ' Template_tag values repeat between the Email rows (1–6) and the SMS rows (7–12).
            ' Process_Tag is what separates the channel.
            strSQL = strSQL & "INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[mailheader],[remarks]) VALUES (7,'Absent','Absent','Attendance Details','Absent','SMS','<<Employee Name>><<Employee Code>>','')"
            strSQL = strSQL & "INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[mailheader],[remarks]) VALUES (8,'Onduty','Onduty','Attendance Details','OnDuty','SMS','<<Employee Name>><<Employee Code>>','')"
            ' The SMS late-arrival row is named 'LateArrival' without a space, while its
            ' Template_tag 'Late Arrival' equals that of email row 1. Template_tag, not name, is
            ' the value the two channels share.
            strSQL = strSQL & "INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[mailheader],[remarks]) VALUES (9,'LateArrival','late','Attendance Details','Late Arrival','SMS','<<Employee Name>><<Employee Code>>','')"
            strSQL = strSQL & "INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[mailheader],[remarks]) VALUES (10,'Early departure','Earlydeparture','Attendance Details','Early Departure','SMS','<<Employee Name>><<Employee Code>>','')"
            strSQL = strSQL & "INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[mailheader],[remarks]) VALUES (11,'Leave Notification','Leave','Attendance Details','Leave','SMS','<<Employee Name>><<Employee Code>>','')"
            ' SMS rows 7 to 12 carry two tokens, Employee Name and Employee Code, against the ten
            ' tokens on email rows 1 to 6.
            strSQL = strSQL & "INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[mailheader],[remarks]) VALUES (12,'Present','present','Attendance Details','Present','SMS','<<Employee Name>><<Employee Code>>','')"
            ' Rows 13 and 14 share Template_tag 'Real Time Punch' and differ only in Process_Tag.
            ' Their mailheader is full message text with a <<Punch Time>> token.
            strSQL = strSQL & "INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[mailheader],[remarks]) VALUES (13,'Real Time Punch','Real Time Punch','Real Time Punch','Real Time Punch','SMS','Dear Sir, <<Employee Name>> - <<Employee Code>> is present on time : <<Punch Time>> Company Name.','')"
            ' Both real-time punch texts end with the literal words 'Company Name' rather than a
            ' <<...>> token. Nothing in this seed fills in the company_detail name there.
            strSQL = strSQL & "INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[mailheader],[remarks]) VALUES (14,'Real Time Punch','Real Time Punch','Real Time Punch','Real Time Punch','Email','Mr. <<Employee Name>> - <<Employee Code>> is reached at office on time : <<Punch Time>>  at Company Name.','')"

            'Email setup
            strSQL = strSQL & "INSERT INTO EmailSetup (id,sender,mformat,host,username,password,fromAdress,smtp_server,smtp_port,is_default) values(1,'SMTP','H','','example@example.com','example','','example.com',25,'Yes')"

            'PF, ESIC and bonus settings
            strSQL = strSQL & "insert into pf_setting(pf_id,pf_name,pf_appldate,pf_office,pension_wages,pension_amount,ac01,ac10,ac2,emplr_contr,ac21,ac22,pf_roundoff,wages_ac21,ac2_amt_base,ac22_amt_base,pf_emp_wages,pf_employer_wages,pf_form12a_data,min_amt_ac2,min_amt_ac22,epf_calc,is_active,cdate,mdate,cuser,muser,remarks) values (1,'General',case when month(getdate())<=2 then cast((convert(varchar(4),year(getdate())-1)+'-03-01') as datetime) else cast((convert(varchar(4),year(getdate()))+'-03-01') as datetime) end,'New Delhi',15000,1250,12.00,8.33,1.10,3.67,0.50,0.01,'Normal','A/C-1','Employee Wages','A/C-1',15000,15000,'Current Month',1,2,0,1,getdate(),'1900-01-01',1,0,'')"
            ' ESIC applies from 1 April of the current year, or of the previous year when run in
            ' January to March. Run in March, it applies from last year's 1 April; run in May,
            ' from this year's. The PF row above switches one month earlier (month<=2 against 1
            ' March): run in February it gives last year's 1 March, and run in March it gives this
            ' year's.
            strSQL = strSQL & "insert into esic_config(esic_id,esic_name,app_date,esic_wageslimit,employee_contr,roundoff_ee,employer_contr,roundoff_er,is_active,cdate,mdate,cuser,muser,remarks) values (1,'General',case when month(getdate())<=3 then cast((convert(varchar(4),year(getdate())-1)+'-04-01') as datetime) else cast((convert(varchar(4),year(getdate()))+'-04-01') as datetime) end,21000,0.75,'Normal',3.25,'Normal',1,getdate(),'1900-01-01',1,0,'')"
            ' Uses the same 1 April switch as the ESIC row. pay_month and start_month are fixed
            ' values and are not derived from getdate().
            strSQL = strSQL & "insert into bonus_setting(bon_id,bon_name,min_workdays,bon_calcmode,if_perc,wages_bon,max_bon_amnt,bon_arrrear,cross_arrear,app_date,is_active,cdate,mdate,cuser,muser,remarks,pay_month,start_month) values (1,'General',30,'Percent',8.33,3500,6000,1,1,case when month(getdate())<=3 then cast((convert(varchar(4),year(getdate())-1)+'-04-01') as datetime) else cast((convert(varchar(4),year(getdate()))+'-04-01') as datetime) end,1,getdate(),'1900-01-01',1,0,'','1900-10-01','1900-04-01')"

            'Calculation month
            strSQL = strSQL & "insert into Calc_Month (id,att_month,IsCalcMonth,cdate,cuser,IsCalcSalary) values (1,cast(CONVERT(VARCHAR(10),DATEADD(dd,-(DAY(GETDATE())-1),GETDATE()),120) as datetime) ,1,GETDATE(),1,1)"

            'Comp-off rules
            strSQL = strSQL & "insert into compoff_rules (rule_id,rule_Name,rule_Value,applied,disp_pos) values (1,'Minimum working minute on weekly off for comp-off',0,0,1)"
            ' All four comp-off rules start with applied 0 and rule_Value 0. disp_pos equals
            ' rule_id.
            strSQL = strSQL & "insert into compoff_rules (rule_id,rule_Name,rule_Value,applied,disp_pos) values (2,'Minimum working minute on holiday for comp-off',0,0,2)"
            ' Rule 3 names a minimum count of OT minutes in a day for comp-off. It is seeded with
            ' rule_Value 0 and applied 0.
            strSQL = strSQL & "insert into compoff_rules (rule_id,rule_Name,rule_Value,applied,disp_pos) values (3,'Minimum OT minute in day for comp-off',0,0,3)"
            ' This is the last data insert inside the transaction. The category_master_tra copy
            ' that follows the COMMIT runs after the transaction has ended.
            strSQL = strSQL & "insert into compoff_rules (rule_id,rule_Name,rule_Value,applied,disp_pos) values (4,'For each comp-off, deduct ot minutes',0,0,4)"

            ' With XACT_ABORT ON, set at the start, a failing insert rolls back the whole
            ' transaction and ends the procedure with its error. @@ERROR is reset by every
            ' statement, so this test sees only the compoff insert just above it. On error the
            ' procedure rolls back, raises severity 16 and returns, which also skips the
            ' category_master_tra copy.
            strSQL = strSQL & "IF @@ERROR <> 0 " & _
                            " BEGIN " & _
                             "  ROLLBACK " & _
                             " RAISERROR ('Error Inserting Default Data Creation', 16, 1) " & _
                             "  RETURN " & _
                             "END " & _
                             "COMMIT " & _
                             " insert into category_master_tra(id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) select id, name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date from category_master "
            'RollBack the insert if their is any error

            Using db As New BCLCreateDatabase(G_ConString, strDbType)
                ' The create batch is run on its own so that its error is reported apart from the
                ' exec step.
                Try
                    ' A failure here, for example an existing procedure with the same name, is
                    ' shown and then ignored, and the method goes on to the exec step.
                    db.ExecuteQry(strSQL, strDbType)
                Catch ex As Exception
                    ' The message is shown but the exception is swallowed, so the exec below still
                    ' runs.
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using

            ' CREATE PROCEDURE must be alone in its batch, so the procedure is created by one call
            ' and run by this separate one. If the create failed because the name already exists,
            ' this still runs the stored procedure of that name.
            strSQL = "exec Insert_Default_Data"
            ' A fresh instance is used because the first one is disposed when its Using block
            ' ends.
            Using db As New BCLCreateDatabase(G_ConString, strDbType)
                ' This Try mirrors the first one. If the create fails and then the exec also
                ' fails, for example through the procedure's RAISERROR, the user sees two message
                ' boxes one after the other.
                Try
                    ' This runs the procedure with the same connection string and strDbType as the
                    ' create step, through a new BCLCreateDatabase instance.
                    db.ExecuteQry(strSQL, strDbType)
                Catch ex As Exception
                    ' An error raised inside the procedure, including the RAISERROR above,
                    ' surfaces here as a message box only.
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using
        Catch ex As Exception
            ' Reached only for errors outside the inner Try blocks, such as a BCLCreateDatabase
            ' constructor throwing on a Using line. If the first constructor throws, the exec step
            ' never runs.
            MsgBox(ex.Message)
        End Try
    End Sub

End Module
