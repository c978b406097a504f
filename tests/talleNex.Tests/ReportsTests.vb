Imports BCLWorkforce

' The DAL keeps the connection string of its report helpers in one shared field
' (DalModuleFunction.strConstring), so tests that open other databases must not run alongside.

''' <summary>
''' The reports' data as frmReportsViewer fetches it: the caller form stages the chosen employees
''' in a table (CraeteStaticBulk_EmpTable), then BCLDevice.GetReport_DataSet runs the Access
''' helper of the caller number, on the SQLite stand-in of the database.
''' </summary>
Public Class ReportsTests

    ' The statements of ModMain.CreatetableAccess for the tables these reports read. They go once
    ' the tests can call CreatetableAccess itself (talleNex compiles).
    Private Shared ReadOnly Schema As String() = {
        "CREATE TABLE company_detail (id number PRIMARY KEY Not Null,code Text(15) Not Null,company_nm Text(100) WITH COMPRESSION,addressL1 Text(100) WITH COMPRESSION,addressL2 Text(100) WITH COMPRESSION,country_nm Text(100) WITH COMPRESSION,state_nm Text(50) WITH COMPRESSION,city_nm Text(50) WITH COMPRESSION,pin_code Text(20) WITH COMPRESSION,phone_no Text(50) Not Null,email_id Text(100) Not Null, website Text(100) WITH COMPRESSION, company_logo memo,tin_no Text(50) WITH COMPRESSION,pan_no Text(50) WITH COMPRESSION,comp_tag Text(3) Not Null,user_id number Not Null,pf_alwd Text(3) WITH COMPRESSION,pf_no Text(50) WITH COMPRESSION,pf_startfrom datetime,pf_office Text(100) WITH COMPRESSION,esic_alwd Text(3) WITH COMPRESSION,esic_no Text(50) WITH COMPRESSION,esic_startfrom datetime,esic_office Text(100) WITH COMPRESSION,emplr_name Text(50) WITH COMPRESSION,emplr_desig Text(50) WITH COMPRESSION,emplr_addrs Text(200) WITH COMPRESSION)",
        "CREATE TABLE country_state_city(id number PRIMARY KEY Not Null, name Text(100) Not Null, parent_id number Not Null, tag_type Text(20) Not Null, pin_code Text(20) WITH COMPRESSION, std_code Text(20) WITH COMPRESSION, remarks Text(200) WITH COMPRESSION)",
        "CREATE TABLE emp_common_master (id number PRIMARY KEY Not Null,name Text(100) Not Null,tag_type Text (20) Not Null,disp_name Text(100) WITH COMPRESSION,ot_apply integer,comp_leave integer,remarks Text(200) WITH COMPRESSION,without_pay Text(3) WITH COMPRESSION,is_maternity Text(3) WITH COMPRESSION,leave_tag_id integer)",
        "CREATE TABLE branch_master (id number PRIMARY KEY Not Null, name Text (100) Not Null, addressL1 Text(100) WITH COMPRESSION, addressL2 Text(100) WITH COMPRESSION, country_id number, state_id number, city_id number, pin_code Text(20) WITH COMPRESSION, branch_phoneno Text(50) WITH COMPRESSION, branch_mobileno Text(50) WITH COMPRESSION, branch_email Text(100) WITH COMPRESSION, remarks Text(200) WITH COMPRESSION, auto_series Text(3) WITH COMPRESSION, prefix Text(10) WITH COMPRESSION, suffix Text(10) WITH COMPRESSION, start_no number, numeric_width number, pad_char Text(1) WITH COMPRESSION,pf_alwd Text(3) WITH COMPRESSION,pf_no Text(50) WITH COMPRESSION,pf_startfrom datetime,pf_office Text(100) WITH COMPRESSION,esic_alwd Text(3) WITH COMPRESSION,esic_no Text(50) WITH COMPRESSION,esic_startfrom datetime,esic_office Text(100) WITH COMPRESSION, constraint fk_country_id FOREIGN KEY (country_id) REFERENCES country_state_city(id), constraint fk_state_id FOREIGN KEY (state_id) REFERENCES country_state_city(id), constraint fk_city_id FOREIGN KEY (city_id) REFERENCES country_state_city(id) )",
        "CREATE TABLE employees (employee_id number Not Null, employee_code Text(50) WITH COMPRESSION, employee_fname memo WITH COMPRESSION, employee_lname memo WITH COMPRESSION, gender Text(10) WITH COMPRESSION, comp_id number, branch_id number,department_id number, designation_id number, grade_id number, category_id number, birth_date datetime, join_date datetime, confirm_date datetime, resig_date datetime, left_date datetime, retire_date datetime, birth_Place memo WITH COMPRESSION, card_no Text(50) WITH COMPRESSION, EmployeeRFIDNumber memo WITH COMPRESSION, employment_type memo WITH COMPRESSION, EmployeeDevicePassword memo WITH COMPRESSION, EmployeeDeviceGroup memo WITH COMPRESSION, father_fname memo WITH COMPRESSION, father_lname memo WITH COMPRESSION, monther_fname memo WITH COMPRESSION, monther_lname memo WITH COMPRESSION, res_address1 memo WITH COMPRESSION, res_address2 memo WITH COMPRESSION, res_country_id number, res_state_id number, res_city_id number, res_pincode memo, per_address1 memo WITH COMPRESSION, per_address2 memo WITH COMPRESSION, per_country_id number, per_state_id number, per_city_id number, per_pincode memo, res_phone_no memo WITH COMPRESSION, res_mobile_no memo WITH COMPRESSION, email memo, bloodgroup number, physical_status Text(30)  WITH COMPRESSION, extension_no memo, login_name memo WITH COMPRESSION, login_password Text (50)  WITH COMPRESSION, holiday_group number, leave_group number, paygroup_id number, shift_groupid number, ot_alwd Text(3)  WITH COMPRESSION, ot_grp_id number, bonus_alwd Text(3)  WITH COMPRESSION, bonus_grp_id number, shift_roasterid number, marital_status Text(30)  WITH COMPRESSION, nationality number, religion number, Social_Status number, machine_no memo, bank_account memo, bank_name memo, bank_branch_name memo, code_ifsc Text(30)  WITH COMPRESSION, reason_resign memo, pf_alwd Text(3)  WITH COMPRESSION, pf_no Text (30)  WITH COMPRESSION, esi_alwd Text(3)  WITH COMPRESSION, esi_no Text(30)  WITH COMPRESSION, Marriage_Date datetime, Emergency_No memo, spouse_fname memo, spouse_Lname memo, passport_no Text(30)  WITH COMPRESSION, passport_valid_dt datetime, drive_licence_no memo, drive_licence_date datetime, drive_badge_Number memo, drive_badge_exp_date datetime, Election_card_number memo, Emp_Height_cms double , Emp_identy_mark memo, Emp_DoctorName memo, Emp_lwf_number Text(30)  WITH COMPRESSION, Total_child number, Total_child_studying number,dev_admin Text(10) WITH COMPRESSION,shift_id number,is_active number,allowed_location memo,mode_of_payment Text(20),autoshift_alwd Text(3),compoff_alwd Text(3),deleted integer,del_time datetime,del_by integer,probation_month integer,pan_no Text(100) WITH COMPRESSION,left_reason Text(100) WITH COMPRESSION,bank_id integer,pt_alwd Text(3) WITH COMPRESSION,pt_id integer,aadhar_no Text(100) WITH COMPRESSION,PRIMARY KEY (employee_id),constraint fk_emp_rescountry_id FOREIGN KEY (res_country_id) REFERENCES country_state_city(id), constraint fk_emp_resstate_id FOREIGN KEY (res_state_id) REFERENCES country_state_city(id), constraint fk_emp_rescity_id FOREIGN KEY (res_city_id) REFERENCES country_state_city(id), constraint fk_emp_percountry_id FOREIGN KEY (per_country_id) REFERENCES country_state_city(id),constraint fk_emp_perstate_id FOREIGN KEY (per_state_id) REFERENCES country_state_city(id), constraint fk_emp_percity_id FOREIGN KEY (per_city_id) REFERENCES country_state_city(id), constraint fk_emp_branch_id FOREIGN KEY (branch_id) REFERENCES branch_master(id), constraint fk_emp_department_id FOREIGN KEY (department_id) REFERENCES emp_common_master(id), constraint fk_emp_designation_id FOREIGN KEY (designation_id) REFERENCES emp_common_master(id), constraint fk_emp_grade_id FOREIGN KEY (grade_id) REFERENCES emp_common_master(id), constraint fk_emp_bloodgroup FOREIGN KEY (bloodgroup) REFERENCES emp_common_master(id), constraint fk_emp_nationality FOREIGN KEY (nationality) REFERENCES emp_common_master(id), constraint fk_emp_religion FOREIGN KEY (religion) REFERENCES emp_common_master(id), constraint fk_emp_Social_Status FOREIGN KEY (Social_Status) REFERENCES emp_common_master(id) )",
        "CREATE TABLE shift_master (id number Not Null,name Text (50) WITH COMPRESSION, disp_name Text (20) WITH COMPRESSION, shift_start datetime, shift_end datetime, shift_minute number, expected_minute number, totalbreak_no number, apply_month datetime,shift_status Text(1),halfday_end datetime,halfday_minwork number,grace_before number,grace_after number, PRIMARY KEY  (id) ) ",
        "CREATE TABLE FinalDay_Attendance(Att_month datetime Not Null,Emp_id number Not Null,Card_Number Text(50) Not Null,In_Time datetime,Out_Time datetime,Tot_Min number,Dev_Id Text(50) Not Null,Punch_Tag Text(30) WITH COMPRESSION,Aprved_Tag Text(1) WITH COMPRESSION,Apl_userid number,comp_id number Not Null,work_status number,continu_work Text(1) WITH COMPRESSION,shiftgroup_id number,shift_id number,break_minute number,ot_minute number,shift_late_minute number,early_dep_minute number,apply_short_leave Text(3) WITH COMPRESSION,remarks memo,work_id number,day_status Text(30) WITH COMPRESSION, I_Half number,II_Half number,calc_mode Text(20) WITH COMPRESSION ) ",
        "CREATE TABLE emp_allowance_master(month_date datetime,employee_id number Not Null,alw_id number Not Null,alw_name Text(50) Not Null,alw_nature Text (1) Not Null,calc_type Text (20) WITH COMPRESSION,alw_amount double,alw_value double ) ",
        "CREATE TABLE emp_working_tra (month_date datetime,employee_id number,tot_absent double,tot_present double,tot_leave double,tot_holiday double,tot_att_days double,tot_weeklyoff double,tot_ot double,tot_minute double,total_od double,extra_days double,encash_days double,calc_mode Text(10) with compression ) ",
        "CREATE TABLE tbl_image (img_sno counter Not Null ,emp_id number Not Null,img_data LongBinary Not Null,img_tag Text(20) Not Null,Remarks Text(100) WITH COMPRESSION)  "
    }

    ''' <summary>
    ''' A company, a branch, a department, designation and grade, the work statuses and a shift
    ''' group, one shift, and three employees: 1 (code 10), 2 (code 9) and 3 (code 3).
    ''' </summary>
    Private Shared Function NewDatabase() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "talleNex_rpt_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim cs As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & folder & "\talleNex.mdb;Jet OLEDB:Engine Type=5;  Jet OLEDB:Database Password=pw;"
        Call New ADOX.Catalog().Create(cs)
        Dim sql As New List(Of String)(Schema)
        sql.AddRange({
            "insert into company_detail (id,code,company_nm,addressL1,city_nm,phone_no,email_id,comp_tag,user_id) values (1,'C1','Acme','1 Main St','Pune','123','a@acme','Y',1)",
            "insert into branch_master (id,name) values (1,'Head Office')",
            "insert into emp_common_master (id,name,tag_type) values (1,'Sales','department')",
            "insert into emp_common_master (id,name,tag_type) values (2,'Clerk','designation')",
            "insert into emp_common_master (id,name,tag_type) values (3,'A','grade')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (4,'General','SHIFTGROUP','General')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (1004,'Absent','WORKSTATUS','A')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (1005,'Present','WORKSTATUS','P')",
            "insert into shift_master (id,name,disp_name,shift_start,shift_end,shift_minute) values (1,'Day','D',#01/01/1900 09:00#,#01/01/1900 17:00#,480)"})
        For Each e As Object() In {New Object() {1, "10"}, New Object() {2, "9"}, New Object() {3, "3"}}
            sql.Add("insert into employees (employee_id,employee_code,employee_fname,employee_lname,comp_id,branch_id,department_id,designation_id,grade_id,card_no,machine_no,join_date,left_date,father_fname,mode_of_payment,bank_name) values (" & e(0) & ",'" & e(1) & "','Emp" & e(0) & "','Last',1,1,1,2,3,'C" & e(0) & "','" & e(0) & "',#01/01/2020#,#01/01/1900#,'Father','Cash','Bank')")
        Next
        Using m As New BCLCommonMaster(cs, "EMPMST", "ACCESS")
            Assert.True(m.Execute_Multiple_Tran(sql.ToArray(), "ACCESS"))
        End Using
        Return cs
    End Function

    Private Shared Sub Execute(ByVal cs As String, ByVal ParamArray sql As String())
        Using m As New BCLCommonMaster(cs, "EMPMST", "ACCESS")
            Assert.True(m.Execute_Multiple_Tran(sql, "ACCESS"))
        End Using
    End Sub

    ''' <summary>A punch day of finalday_attendance, as the attendance process leaves it.</summary>
    Private Shared Function Attendance(ByVal emp As Integer, ByVal day As Date, ByVal workId As Integer, ByVal minutes As Integer, ByVal dayStatus As String) As String
        Dim d As String = day.ToString("MM\/dd\/yyyy")
        Return "insert into FinalDay_Attendance (Att_month,Emp_id,Card_Number,In_Time,Out_Time,Tot_Min,Dev_Id,Punch_Tag,comp_id,shiftgroup_id,shift_id,ot_minute,shift_late_minute,early_dep_minute,work_id,day_status) values (#" & d & "#," & emp & ",'C" & emp & "',#" & d & " 09:00#,#" & d & " 17:00#," & minutes & ",'1','Device',1,4,1,0,0,0," & workId & ",'" & dayStatus & "')"
    End Function

    ''' <summary>Stages the chosen employees as CraeteStaticBulk_EmpTable does for the Access database, and names the table.</summary>
    Private Shared Function Selected(ByVal cs As String, ByVal ParamArray ids As Integer()) As String
        Dim table As String = "Emp_Selected_Random" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim dt As New DataTable()
        dt.Columns.Add("employee_id", GetType(String))
        For Each id As Integer In ids
            dt.Rows.Add(id.ToString())
        Next
        Using d As New BCLDevice(cs, 0, "ACCESS")
            d.DeleteBackup("create table " & table & "(emp_id number)", "ACCESS")
        End Using
        Using d As New BCLDevice(cs, 0, "ACCESS")
            d.BulkRecordInsert(dt, table, "ACCESS")
        End Using
        Return table
    End Function

    ''' <summary>frmReportsViewer.LoadEmployee: the DataSet of one caller number.</summary>
    Private Shared Function Report(ByVal cs As String, ByVal caller As Integer, ByVal emp As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal ParamArray cond As String()) As DataSet
        ReDim Preserve cond(4)
        Using provider As New BCLDevice(cs, caller, "ACCESS")
            Return provider.GetReport_DataSet(caller, emp, dtFrom, dtTo, cond(0), cond(1), cond(2), cond(3), cond(4), "ACCESS")
        End Using
    End Function

    Private Shared Function Column(ByVal table As DataTable, ByVal name As String) As String()
        Return table.Rows.Cast(Of DataRow).Select(Function(r) Convert.ToString(r(name))).ToArray()
    End Function

    <Fact>
    Public Sub PresentAbsent_ListsTheChosenEmployeesOfTheRange_PresentOrAbsent()
        Dim cs As String = NewDatabase()
        Execute(cs, Attendance(1, #3/4/2024#, 1005, 480, "Full Day"), Attendance(2, #3/4/2024#, 1005, 470, "Full Day"),
                Attendance(2, #3/5/2024#, 1004, 0, "Full Day"), Attendance(3, #3/4/2024#, 1005, 480, "Full Day"),
                Attendance(1, #3/6/2024#, 1005, 480, "Full Day"))

        Dim present As DataTable = Report(cs, 1, Selected(cs, 1, 2), #3/4/2024#, #3/5/2024#, "PRESENT").Tables("Present_Absent")
        ' Employee 3 wasn't chosen and 3/6 is out of the range; code 9 sorts before code 10.
        Assert.Equal({"9", "10"}, Column(present, "Employee Code"))
        Assert.Equal({"Emp2 Last", "Emp1 Last"}, Column(present, "Employee Name"))
        Assert.Equal("Head Office", present.Rows(0)("Branch"))

        Dim absent As DataTable = Report(cs, 1, Selected(cs, 1, 2), #3/4/2024#, #3/5/2024#, "ABSENT").Tables("Present_Absent")
        Assert.Equal({"9"}, Column(absent, "Employee Code"))
        Assert.Equal(#3/5/2024#, CDate(absent.Rows(0)("Punch_Date")).Date)
    End Sub

    <Fact>
    Public Sub DailyAttendance_KeepsTheRowsOfTheChosenFilter()
        Dim cs As String = NewDatabase()
        Execute(cs, Attendance(1, #3/4/2024#, 1005, 465, "Full Day").Replace(",0,0,0,1005", ",0,15,0,1005"),
                Attendance(2, #3/4/2024#, 1005, 480, "Full Day").Replace("'Device'", "'Manual'"),
                Attendance(1, #3/5/2024#, 1005, 480, "Full Day"), Attendance(3, #3/4/2024#, 1005, 480, "Full Day"))

        ' All the chosen employees' days, as the Detail layout orders them: by day, then code.
        Dim all As DataTable = Report(cs, 3, Selected(cs, 1, 2), #3/4/2024#, #3/5/2024#, "", "", "", "DETAIL").Tables("Daily_Attendance")
        Assert.Equal({"9", "10", "10"}, Column(all, "Employee Code"))
        Assert.Equal({"8:00", "7:45", "8:00"}, Column(all, "tot_min"))
        Assert.Equal({"P", "P", "P"}, Column(all, "work_status"))
        Assert.Equal({"Manual", "Device", "Device"}, Column(all, "punch_from"))

        ' Late arrivals (the caller's filter), then device punches only (punch source 1).
        Dim late As DataTable = Report(cs, 3, Selected(cs, 1, 2), #3/4/2024#, #3/5/2024#, "", "", " and shift_late_minute > 0 ", "DETAIL").Tables("Daily_Attendance")
        Assert.Equal({"04/03/2024"}, Column(late, "Att_Date"))
        Dim device As DataTable = Report(cs, 3, Selected(cs, 1, 2), #3/4/2024#, #3/5/2024#, "", "1", "", "DETAIL").Tables("Daily_Attendance")
        Assert.Equal({"10", "10"}, Column(device, "Employee Code"))
    End Sub

    <Fact>
    Public Sub PaySlip_HoldsTheMonthsEarningsDeductionsAndAttendanceOfTheChosenEmployees()
        Dim cs As String = NewDatabase()
        Dim sql As New List(Of String)
        For Each e As Integer In {1, 2, 3}
            sql.Add("insert into emp_working_tra (month_date,employee_id,tot_absent,tot_present,tot_leave,tot_holiday,tot_att_days,tot_weeklyoff,tot_ot,tot_minute,total_od) values (#03/31/2024#," & e & ",2,20,1,1,27,4,0,9600,0)")
            sql.Add("insert into emp_allowance_master (month_date,employee_id,alw_id,alw_name,alw_nature,alw_amount,alw_value) values (#03/31/2024#," & e & ",1,'Basic','E',10000," & (9000 + e) & ")")
            sql.Add("insert into emp_allowance_master (month_date,employee_id,alw_id,alw_name,alw_nature,alw_amount,alw_value) values (#03/31/2024#," & e & ",2,'HRA','E',2000,1800.4)")
            sql.Add("insert into emp_allowance_master (month_date,employee_id,alw_id,alw_name,alw_nature,alw_amount,alw_value) values (#03/31/2024#," & e & ",3,'PF','D',1200,1080)")
        Next
        ' Another month's pay stays out.
        sql.Add("insert into emp_allowance_master (month_date,employee_id,alw_id,alw_name,alw_nature,alw_amount,alw_value) values (#02/29/2024#,1,1,'Basic','E',10000,500)")
        Execute(cs, sql.ToArray())

        Dim ds As DataSet = Report(cs, 4, Selected(cs, 1, 2), #3/1/2024#, #3/31/2024#)
        Dim slip As DataTable = ds.Tables("Emp_info_PaySlip")
        Assert.Equal({"9", "10"}, Column(slip, "Employee_Code"))
        Assert.Equal({"10802", "10801"}, Column(slip, "paid"))
        Assert.Equal({"1080", "1080"}, Column(slip, "ded_amt"))
        Assert.Equal("Acme", slip.Rows(0)("Company Name"))
        Assert.Equal({"1|Basic|9001", "1|HRA|1800.4", "2|Basic|9002", "2|HRA|1800.4"},
                     ds.Tables("Emp_Earning").Rows.Cast(Of DataRow).Select(Function(r) r("employee_id") & "|" & r("alw_name") & "|" & r("paid")).ToArray())
        Assert.Equal({"PF", "PF"}, Column(ds.Tables("Emp_Deduction"), "alw_name"))
        ' Seven attendance lines an employee (all three: this list isn't narrowed to the chosen ones).
        Dim summary As DataTable = ds.Tables("Emp_att_summary")
        Assert.Equal(21, summary.Rows.Count)
        Assert.Equal({"Working", "On Duty", "Holidays", "Weekly Off", "Leave", "Absent", "Total Attendance"}, Column(summary, "day_status").Take(7).ToArray())
        Assert.Equal("20", Convert.ToString(summary.Rows(0)("days")))
    End Sub

    <Fact>
    Public Sub MasterReport_ListsTheBranchesWithTheirAddressJoined()
        Dim cs As String = NewDatabase()
        Execute(cs, "insert into country_state_city (id,name,parent_id,tag_type) values (11,'India',0,'country')",
                "insert into country_state_city (id,name,parent_id,tag_type) values (12,'MH',11,'state')",
                "insert into country_state_city (id,name,parent_id,tag_type) values (13,'Pune',12,'city')",
                "insert into branch_master (id,name,addressL1,addressL2,country_id,state_id,city_id,pin_code) values (2,'Annex','Plot 4','',11,12,13,'411001')")

        Dim master As DataTable = Report(cs, 11, "", Date.Today, Date.Today, "BRANCH").Tables("Master")
        Assert.Equal({"Annex", "Head Office"}, Column(master, "name"))
        ' The parts a branch lacks leave no separators behind.
        Assert.Equal({"Plot 4 , Pune, MH-411001, India", ""}, Column(master, "address"))
    End Sub

    <Fact>
    Public Sub EmployeeCount_CountsTheChosenPermanentAndProbationStaff()
        Dim cs As String = NewDatabase()
        Execute(cs, "update employees set employment_type='Permanent' where employee_id in (1,3)",
                "update employees set employment_type='Probation' where employee_id=2",
                "insert into emp_common_master (id,name,tag_type) values (5,'Stores','department')",
                "update employees set department_id=5 where employee_id=3")

        Dim byDepartment As DataTable = Report(cs, 27, Selected(cs, 1, 2, 3), Date.Today, Date.Today, "DEPARTMENT").Tables("Emp_Info_PaySlip")
        Assert.Equal({"Sales|1|1", "Stores|1|0"},
                     byDepartment.Rows.Cast(Of DataRow).Select(Function(r) r("Department") & "|" & r("Permanent") & "|" & r("Probation")).ToArray())
        Dim byCompany As DataTable = Report(cs, 27, Selected(cs, 1, 2), Date.Today, Date.Today, "COMPANY").Tables("Emp_Info_PaySlip")
        Assert.Equal({"Acme|1|1"}, byCompany.Rows.Cast(Of DataRow).Select(Function(r) r("Department") & "|" & r("Permanent") & "|" & r("Probation")).ToArray())
    End Sub

End Class
