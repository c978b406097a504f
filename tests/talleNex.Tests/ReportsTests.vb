Imports BCLWorkforce

' The DAL keeps the connection string of its report helpers in one shared field
' (DalModuleFunction.strConstring), so tests that open other databases must not run alongside.

''' <summary>
''' The reports' data as frmReportsViewer fetches it: the caller form stages the chosen employees
''' in a table (CraeteStaticBulk_EmpTable), then BCLDevice.GetReport_DataSet runs the Access
''' helper of the caller number, on the SQLite stand-in of the database.
''' </summary>
Public Class ReportsTests

    ''' <summary>
    ''' A new database with the program's default data (company 1 "Demo Company", branch 1 "Delhi",
    ''' department 1, designation 2, grade 3, the day statuses, shift 1 and shift group 25) and three
    ''' employees: 1 (code 10), 2 (code 9) and 3 (code 3).
    ''' </summary>
    Private Shared Function NewEmployees() As String
        Dim cs As String = NewDatabase()
        Dim sql As New List(Of String)
        For Each e As Object() In {New Object() {1, "10"}, New Object() {2, "9"}, New Object() {3, "3"}}
            sql.Add("insert into employees (employee_id,employee_code,employee_fname,employee_lname,comp_id,branch_id,department_id,designation_id,grade_id,shift_id,card_no,machine_no,join_date,left_date,father_fname,mode_of_payment,bank_name) values (" & e(0) & ",'" & e(1) & "','Emp" & e(0) & "','Last',1,1,1,2,3,1,'C" & e(0) & "','" & e(0) & "',#01/01/2020#,#01/01/1900#,'Father','Cash','Bank')")
        Next
        Execute(cs, sql.ToArray())
        Return cs
    End Function

    ''' <summary>A punch day of finalday_attendance, as the attendance process leaves it.</summary>
    Private Shared Function Attendance(ByVal emp As Integer, ByVal day As Date, ByVal workId As Integer, ByVal minutes As Integer, ByVal dayStatus As String) As String
        Dim d As String = day.ToString("MM\/dd\/yyyy")
        Return "insert into FinalDay_Attendance (Att_month,Emp_id,Card_Number,In_Time,Out_Time,Tot_Min,Dev_Id,Punch_Tag,comp_id,shiftgroup_id,shift_id,ot_minute,shift_late_minute,early_dep_minute,work_id,day_status) values (#" & d & "#," & emp & ",'C" & emp & "',#" & d & " 09:00#,#" & d & " 17:00#," & minutes & ",'1','Device',1,25,1,0,0,0," & workId & ",'" & dayStatus & "')"
    End Function

    ''' <summary>Stages the chosen employees as the report callers do (CraeteStaticBulk_EmpTable), and
    ''' names the table; the report drops it.</summary>
    Private Shared Function Selected(ByVal ParamArray ids As Integer()) As String
        Dim dt As New DataTable()
        dt.Columns.Add("employee_id", GetType(String))
        For Each id As Integer In ids
            dt.Rows.Add(id.ToString())
        Next
        ModGeneral.CraeteStaticBulk_EmpTable(dt, "ACCESS", "TABLE", "Emp")
        Return strstaticTable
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
        Dim cs As String = NewEmployees()
        Execute(cs, Attendance(1, #3/4/2024#, 1005, 480, "Full Day"), Attendance(2, #3/4/2024#, 1005, 470, "Full Day"),
                Attendance(2, #3/5/2024#, 1004, 0, "Full Day"), Attendance(3, #3/4/2024#, 1005, 480, "Full Day"),
                Attendance(1, #3/6/2024#, 1005, 480, "Full Day"))

        Dim present As DataTable = Report(cs, 1, Selected(1, 2), #3/4/2024#, #3/5/2024#, "PRESENT").Tables("Present_Absent")
        ' Employee 3 wasn't chosen and 3/6 is out of the range; code 9 sorts before code 10.
        Assert.Equal({"9", "10"}, Column(present, "Employee Code"))
        Assert.Equal({"Emp2 Last", "Emp1 Last"}, Column(present, "Employee Name"))
        Assert.Equal("Delhi", present.Rows(0)("Branch"))

        Dim absent As DataTable = Report(cs, 1, Selected(1, 2), #3/4/2024#, #3/5/2024#, "ABSENT").Tables("Present_Absent")
        Assert.Equal({"9"}, Column(absent, "Employee Code"))
        Assert.Equal(#3/5/2024#, CDate(absent.Rows(0)("Punch_Date")).Date)
    End Sub

    <Fact>
    Public Sub DailyAttendance_KeepsTheRowsOfTheChosenFilter()
        Dim cs As String = NewEmployees()
        Execute(cs, Attendance(1, #3/4/2024#, 1005, 465, "Full Day"),
                Attendance(2, #3/4/2024#, 1005, 480, "Full Day").Replace("'Device'", "'Manual'"),
                Attendance(1, #3/5/2024#, 1005, 480, "Full Day"), Attendance(3, #3/4/2024#, 1005, 480, "Full Day"))

        ' All the chosen employees' days, as the Detail layout orders them: by day, then code.
        Dim all As DataTable = Report(cs, 3, Selected(1, 2), #3/4/2024#, #3/5/2024#, "", "", "", "DETAIL").Tables("Daily_Attendance")
        Assert.Equal({"9", "10", "10"}, Column(all, "Employee Code"))
        Assert.Equal({"8:00", "7:45", "8:00"}, Column(all, "tot_min"))
        Assert.Equal({"P", "P", "P"}, Column(all, "work_status"))
        Assert.Equal({"Manual", "Device", "Device"}, Column(all, "punch_from"))

        ' Device punches only (punch source 1).
        Dim device As DataTable = Report(cs, 3, Selected(1, 2), #3/4/2024#, #3/5/2024#, "", "1", "", "DETAIL").Tables("Daily_Attendance")
        Assert.Equal({"10", "10"}, Column(device, "Employee Code"))
    End Sub

    <Fact>
    Public Sub ContinuousLateArrival_ShowsWhereARunOfTheChosenLengthStarted()
        Dim cs As String = NewEmployees()
        Dim late = Function(emp As Integer, day As Date) Attendance(emp, day, 1005, 480, "Full Day").Replace(",0,0,0,1005", ",0,10,0,1005")
        Execute(cs, late(1, #3/4/2024#), late(1, #3/5/2024#), late(1, #3/6/2024#), late(2, #3/4/2024#), late(2, #3/5/2024#),
                Attendance(2, #3/6/2024#, 1005, 480, "Full Day"))

        ' Three late days in a row (caller 19, Cond2 3): employee 2 was late twice only.
        Dim runs As DataTable = Report(cs, 19, Selected(1, 2), #3/1/2024#, #3/31/2024#, "", "3").Tables("Template")
        Assert.Equal({"10"}, Column(runs, "employee_code"))
        Assert.Equal("04-03-2024 (Monday)", runs.Rows(0)("late_from"))
        Assert.Equal("06-03-2024  (Wednesday)", runs.Rows(0)("att_month"))
    End Sub

    <Fact>
    Public Sub PaySlip_HoldsTheMonthsEarningsDeductionsAndAttendanceOfTheChosenEmployees()
        Dim cs As String = NewEmployees()
        Dim sql As New List(Of String)
        For Each e As Integer In {1, 2, 3}
            sql.Add("insert into emp_working_tra (month_date,employee_id,tot_absent,tot_present,tot_leave,tot_holiday,tot_att_days,tot_weeklyoff,tot_ot,tot_minute,total_od) values (#03/31/2024#," & e & ",2,20,1,1,27,4,0,9600,0)")
            sql.Add("insert into emp_allowance_master (month_date,employee_id,alw_id,alw_name,alw_nature,alw_amount,alw_value) values (#03/31/2024#," & e & ",1,'Basic','E',10000," & (9000 + e) & ")")
            sql.Add("insert into emp_allowance_master (month_date,employee_id,alw_id,alw_name,alw_nature,alw_amount,alw_value) values (#03/31/2024#," & e & ",2,'HRA','E',2000,1800.4)")
            sql.Add("insert into emp_allowance_master (month_date,employee_id,alw_id,alw_name,alw_nature,alw_amount,alw_value) values (#03/31/2024#," & e & ",3,'PF','D',1200,1080)")
        Next
        ' Another month's pay stays out.
        sql.Add("insert into emp_allowance_master (month_date,employee_id,alw_id,alw_name,alw_nature,alw_amount,alw_value) values (#02/29/2024#,1,1,'Basic','E',10000,500)")
        sql.Add("update company_detail set addressL1='1 Main St',city_nm='Pune',state_nm='MH',pin_code='411001',country_nm='India',phone_no='123',email_id='a@b.in',website='b.in' where id=1")
        Execute(cs, sql.ToArray())

        Dim ds As DataSet = Report(cs, 4, Selected(1, 2), #3/1/2024#, #3/31/2024#)
        Dim slip As DataTable = ds.Tables("Emp_info_PaySlip")
        Assert.Equal({"9", "10"}, Column(slip, "Employee_Code"))
        Assert.Equal({"10802", "10801"}, Column(slip, "paid"))
        Assert.Equal({"1080", "1080"}, Column(slip, "ded_amt"))
        Assert.Equal("Demo Company", slip.Rows(0)("Company Name"))
        Assert.Equal("1 Main St , Pune, MH-411001, India" & vbCr & "Ph : 123, Email : a@b.in, Website : b.in", slip.Rows(0)("Comp_Address"))
        Assert.Equal({"1|Basic|9001", "1|HRA|1800.4", "2|Basic|9002", "2|HRA|1800.4"},
                     ds.Tables("Emp_Earning").Rows.Cast(Of DataRow).Select(Function(r) r("employee_id") & "|" & r("alw_name") & "|" & r("paid")).ToArray())
        Assert.Equal({"PF", "PF"}, Column(ds.Tables("Emp_Deduction"), "alw_name"))
        ' Seven attendance lines an employee (all three: this list isn't narrowed to the chosen ones).
        Dim summary As DataTable = ds.Tables("Emp_att_summary")
        Assert.Equal(21, summary.Rows.Count)
        Dim lines As DataRow() = summary.Select("employee_id = 1", "sno")
        Assert.Equal({"Working", "On Duty", "Holidays", "Weekly Off", "Leave", "Absent", "Total Attendance"}, lines.Select(Function(r) CStr(r("day_status"))).ToArray())
        Assert.Equal("20", Convert.ToString(lines(0)("days")))
    End Sub

    <Fact>
    Public Sub MasterReport_ListsTheBranchesWithTheirAddressJoined()
        Dim cs As String = NewEmployees()
        Execute(cs, "insert into country_state_city (id,name,parent_id,tag_type) values (201,'MH',39,'STATE')",
                "insert into country_state_city (id,name,parent_id,tag_type) values (202,'Pune',201,'CITY')",
                "insert into branch_master (id,name,addressL1,addressL2,country_id,state_id,city_id,pin_code) values (2,'Annex','Plot 4','',39,201,202,'411001')")

        Dim master As DataTable = Report(cs, 11, "", Date.Today, Date.Today, "BRANCH").Tables("Master")
        Assert.Equal({"Annex", "Delhi"}, Column(master, "name"))
        ' The parts a branch lacks (Delhi has no address lines) leave no separators behind.
        Assert.Equal({"Plot 4 , Pune, MH-411001, INDIA", "Nehru Place, DELHI-110019, INDIA"}, Column(master, "address"))
    End Sub

    <Fact>
    Public Sub EmployeeCount_CountsTheChosenPermanentAndProbationStaff()
        Dim cs As String = NewEmployees()
        Execute(cs, "update employees set employment_type='Permanent' where employee_id in (1,3)",
                "update employees set employment_type='Probation' where employee_id=2",
                "insert into emp_common_master (id,name,tag_type) values (41,'Stores','department')",
                "update employees set department_id=41 where employee_id=3")

        Dim byDepartment As DataTable = Report(cs, 27, Selected(1, 2, 3), Date.Today, Date.Today, "DEPARTMENT").Tables("Emp_Info_PaySlip")
        Assert.Equal({"Default Dept.|1|1", "Stores|1|0"},
                     byDepartment.Rows.Cast(Of DataRow).Select(Function(r) r("Department") & "|" & r("Permanent") & "|" & r("Probation")).ToArray())
        Dim byCompany As DataTable = Report(cs, 27, Selected(1, 2), Date.Today, Date.Today, "COMPANY").Tables("Emp_Info_PaySlip")
        Assert.Equal({"Demo Company|1|1"}, byCompany.Rows.Cast(Of DataRow).Select(Function(r) r("Department") & "|" & r("Permanent") & "|" & r("Probation")).ToArray())
    End Sub

    <Fact>
    Public Sub LeaveSummary_TakesTheLeavesOfTheRangeAndThoseEarlierInTheLeaveYear()
        Dim cs As String = NewEmployees()
        Dim sql As New List(Of String) From {"update employees set category_id=1"}
        For Each e As Integer In {1, 2}
            sql.Add("insert into emp_leave (employee_id,leave_id,opening,balance,for_year) values (" & e & ",20,12,12,#04/01/2024#)")
            sql.Add("insert into emp_leave (employee_id,leave_id,opening,balance,for_year) values (" & e & ",22,12,12,#04/01/2024#)")
        Next
        ' The leave year starts in April: the February day belongs to the year before.
        For Each l As Object() In {New Object() {1, 1, 20, "02/12/2024", "02/12/2024", "Full Day"}, New Object() {2, 1, 20, "04/15/2024", "04/15/2024", "Full Day"},
                                   New Object() {3, 1, 20, "05/06/2024", "05/07/2024", "Full Day"}, New Object() {4, 2, 22, "05/13/2024", "05/13/2024", "Half Day"}}
            sql.Add("insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,leave_status,is_approved) values (" & l(0) & "," & l(1) & "," & l(2) & ",#" & l(3) & "#,#" & l(4) & "#,'" & l(5) & "','A')")
        Next
        Execute(cs, sql.ToArray())

        ' frmLeaveReportCaller's default option, Leave Summary, for May and every leave type.
        Dim summary As DataTable = Report(cs, 8, Selected(1, 2), #5/1/2024#, #5/31/2024#, "PREVIOUSTAKEN", "20,21,22,23", "").Tables("Emp_Leave")
        Assert.Equal({"9|CL|12|0|0|12", "9|SL|12|0|0.5|11.5", "10|CL|12|1|2|9", "10|SL|12|0|0|12"},
                     summary.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r("Employee Code"), r("disp_name"), r("opening"), r("previous taken"), r("taken"), r("balance"))).ToArray())
    End Sub

    <Fact>
    Public Sub PunchSummary_ListsAnEmployeeWhoJoinedOnTheLastDayOfTheMonth()
        Dim cs As String = NewEmployees()
        Dim punch As String = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,shift_id) values (#03/01/2024#,1,'C1',#03/31/2024#,#03/31/2024 {0}#,'1',1,'IN/OUT',#03/31/2024 {0}#,'Fp','Device','A',0,1,1)"
        Execute(cs, "update employees set category_id=1, join_date=#03/31/2024# where employee_id=1", String.Format(punch, "09:00"), String.Format(punch, "17:00"))
        ' frmReportCaller_Daily's Punch Type Summary, all punches, for March.
        Dim summary As DataTable = Report(cs, 2, Selected(1), #3/1/2024#, #3/31/2024#, "0", "SUMMARY", "", "").Tables("Present_Absent")
        Assert.Equal({"10"}, Column(summary, "Employee Code"))
    End Sub

    <Fact>
    Public Sub LeaveDetail_ListsTheChosenLeaveTypesEntriesThatRunThroughTheRange()
        Dim cs As String = NewEmployees()
        ' A CL of 5 to 10 May and an SL on the 6th; the report asks for 6 to 9 May and for CL alone.
        Execute(cs, "update employees set category_id=1",
                "insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,leave_status,is_approved) values (1,1,20,#05/05/2024#,#05/10/2024#,'Full Day','A')",
                "insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,leave_status,is_approved) values (2,1,22,#05/06/2024#,#05/06/2024#,'Full Day','A')")
        Dim detail As DataTable = Report(cs, 8, Selected(1), #5/6/2024#, #5/9/2024#, "DETAIL", "20", "").Tables("Emp_Leave")
        Assert.Equal({"10|CL|05/05/2024|10/05/2024"}, detail.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r("Employee Code"), r("disp_name"), r("FromDate"), r("ToDate"))).ToArray())
    End Sub

    <Fact>
    Public Sub AttendanceGraph_CountsTheChosenEmployeesDaysAndWholeLeavesOfTheRange()
        Dim cs As String = NewEmployees()
        Dim leave = Function(id As Integer, emp As Integer, type As Integer, from As String, till As String) "insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,leave_status,is_approved,leave_group) values (" & id & "," & emp & "," & type & ",#" & from & "#,#" & till & "#,'Full Day','A',1)"
        Execute(cs, Attendance(1, #3/4/2024#, 1005, 480, "Full Day"), Attendance(2, #3/4/2024#, 1004, 0, "Full Day"),
                Attendance(1, #3/5/2024#, 1001, 0, "Full Day"), Attendance(2, #3/5/2024#, 1005, 480, "Full Day"),
                Attendance(3, #3/5/2024#, 1005, 480, "Full Day"), Attendance(1, #4/1/2024#, 1004, 0, "Full Day"),
                "update employees set leave_group=1", leave(1, 1, 20, "03/04/2024", "03/04/2024"), leave(2, 2, 20, "03/06/2024", "03/07/2024"),
                leave(3, 1, 21, "03/20/2024", "03/20/2024"), leave(4, 2, 21, "03/29/2024", "04/02/2024"), leave(5, 3, 20, "03/05/2024", "03/05/2024"))

        ' Daily Performance (Cond2 1) grouped by location (Cond1 "B"): the union of three counts, of
        ' the chosen employees' days in the range (not employee 3's, nor 4/1).
        Dim days As DataTable = Report(cs, 23, "1,2", #3/1/2024#, #3/31/2024#, "B", "1", "", Selected(1, 2), "PN~BY~LN").Tables("DAILYPERFORMANCEGRAPH")
        Assert.Equal({"Absent|1|Delhi", "Present|2|Delhi", "Weekly_Off|1|Delhi"}, days.Select("", "OFFTYPE").Select(Function(r) r("OFFTYPE") & "|" & r("VALUE") & "|" & r("BRANCHNAME")).ToArray())
        ' Leave wise (Cond2 5): only the leaves that lie wholly in the range count.
        Dim leaves As DataTable = Report(cs, 23, "1,2", #3/1/2024#, #3/31/2024#, "A", "5", "", Selected(1, 2), "PN~BY~LN").Tables("DAILYPERFORMANCEGRAPH")
        Assert.Equal({"CL|2", "EL|1"}, leaves.Select("", "OFFTYPE").Select(Function(r) r("OFFTYPE") & "|" & r("Value")).ToArray())
    End Sub

    <Fact>
    Public Sub OverTimeDateWise_ListsTheOvertimeOfTheChosenEmployeesAllowedIt()
        Dim cs As String = NewEmployees()
        Dim ot = Function(emp As Integer, day As Date, minutes As Integer) Attendance(emp, day, 1005, 480, "Full Day").Replace(",1,0,0,0,1005", ",1," & minutes & ",0,0,1005")
        Execute(cs, "update employees set ot_alwd='Yes' where employee_id in (1,2)", ot(1, #3/4/2024#, 135), ot(2, #3/4/2024#, 0),
                ot(1, #3/5/2024#, 60), ot(1, #3/6/2024#, 30), ot(3, #3/4/2024#, 45))

        ' Caller 21 with "Over Time DateWise" (Cond2 DATEWISE): employee 3 isn't allowed overtime, and 3/6 is out of the range.
        Dim days As DataTable = Report(cs, 21, Selected(1, 2, 3), #3/4/2024#, #3/5/2024#, "", "DATEWISE").Tables("Salary_Report")
        Assert.Equal({"9", "10", "10"}, Column(days, "Employee_Code"))
        Assert.Equal({"04|2:15", "05|1:00"}, days.Select("employee_id=1", "sno").Select(Function(r) r("sno") & "|" & r("day_status")).ToArray())
        Assert.Equal("0", days.Rows(0)("day_status"))
    End Sub

    <Fact>
    Public Sub OverTimeDateWise_ListsTheDaysInDateOrder()
        Dim cs As String = NewEmployees()
        Dim ot = Function(emp As Integer, day As Date) Attendance(emp, day, 1005, 480, "Full Day").Replace(",1,0,0,0,1005", ",1,60,0,0,1005")
        Execute(cs, "update employees set ot_alwd='Yes'", ot(1, #3/4/2024#), ot(2, #3/5/2024#))

        ' Over Time DateWise of 3/4 to 3/5: employee 1 (code 10) of 3/4 comes before employee 2 (code 9) of 3/5.
        Dim days As DataTable = Report(cs, 21, Selected(1, 2), #3/4/2024#, #3/5/2024#, "", "DATEWISE").Tables("Salary_Report")
        Assert.Equal({"10", "9"}, Column(days, "Employee_Code"))
    End Sub

    <Fact>
    Public Sub DevicePunch_ListsThePunchesOfTheRangeFromTheChosenDevice()
        Dim cs As String = NewEmployees()
        Dim punch = Function(at As String, dev As String) "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchRecDate,Dev_Id,Punch_Tag,comp_id) values (#03/01/2024#,1,'C1',#" & at & "#,'" & dev & "','Device',1)"
        Execute(cs, "update employees set category_id=1",
                "insert into Device_info (Dev_Id,Dev_Code,Dev_Name,Dev_SortName,Dev_WorkingStat,Product) values (2,'2','Gate','Gate','ONLINE','K40')",
                punch("03/04/2024 09:00", "1"), punch("03/04/2024 18:00", "2"), punch("03/05/2024 09:00", "1"))

        ' Device punch (caller 2, Cond2 DEVICE_PUNCH) of 3/4 alone: the punch of 3/5 is out of the range.
        Dim all As DataTable = Report(cs, 2, Selected(1), #3/4/2024#, #3/4/2024#, "0", "DEVICE_PUNCH", "", "").Tables("Present_Absent")
        Assert.Equal({"1", "2"}, Column(all, "remarks"))
        ' The Gate terminal's punches only (Cond3, the device code).
        Dim gate As DataTable = Report(cs, 2, Selected(1), #3/4/2024#, #3/4/2024#, "0", "DEVICE_PUNCH", "2", "").Tables("Present_Absent")
        Assert.Equal({#3/4/2024 6:00:00 PM#}, gate.Rows.Cast(Of DataRow).Select(Function(r) CDate(r("att_punchrecdate"))).ToArray())
    End Sub

    <Fact>
    Public Sub ShiftWiseAttendance_ListsAnEmployeeOnce_WithHoursAndMinutes()
        Dim cs As String = NewEmployees()
        Execute(cs, "insert into shift_master (id,name,disp_name,shift_start,shift_end,shift_status) values (2,'Second','S2',#12/30/1899 14:00#,#12/30/1899 22:00#,'D')",
                Attendance(1, #3/4/2024#, 1005, 480, "Full Day").Replace(",1,0,0,0,1005", ",1,90,0,0,1005"),
                Attendance(1, #3/5/2024#, 1005, 495, "Full Day").Replace(",1,0,0,0,1005", ",2,0,0,0,1005"))

        ' Monthly > Shift Wise Attendance (caller 6, SHIFTWISEATT): one row for the month's two
        ' shifts, with 90 minutes of overtime and 975 minutes worked as hours:minutes.
        Dim shifts As DataTable = Report(cs, 6, Selected(1), #3/1/2024#, #3/31/2024#, "SHIFTWISEATT").Tables("Dt_Percentage")
        Assert.Equal({"1:30|16:15"}, shifts.Rows.Cast(Of DataRow).Select(Function(r) r("tot_ot") & "|" & r("tot_hour")).ToArray())
    End Sub

    <Fact>
    Public Sub PerformanceRegister_ReckonsTheAttendancePercentageOnTheDaysOfTheRange()
        Dim cs As String = NewEmployees()
        Execute(cs, Attendance(1, #3/4/2024#, 1005, 480, "Full Day"), Attendance(1, #3/5/2024#, 1005, 480, "Full Day"))

        ' Monthly > Performance Register (caller 6, PR) of 4 to 5 March: both days present, 100 percent.
        Dim days As DataTable = Report(cs, 6, Selected(1), #3/4/2024#, #3/5/2024#, "PR").Tables("Salary_Report")
        Assert.Equal({"2|100", "2|100"}, days.Rows.Cast(Of DataRow).Select(Function(r) r("tot_att_days") & "|" & r("totalDay_per")).ToArray())
    End Sub

    <Fact>
    Public Sub PunchDetail_ListsWhoJoinedOnTheMonthsLastDay()
        Dim cs As String = NewEmployees()
        Dim punch As String = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,shift_id) values (#03/01/2024#,{0},'C{0}',#03/31/2024#,#{1}#,'1',1,'IN/OUT',#{1}#,'Fp','Device','D',0,1,1)"
        Execute(cs, "update employees set category_id=1", "update employees set join_date=#03/31/2024# where employee_id=1",
                String.Format(punch, 1, "03/31/2024 09:02"), String.Format(punch, 1, "03/31/2024 18:05"), String.Format(punch, 2, "03/30/2024 10:10"))

        ' Punch Detail (caller 2, DETAIL) of March: employee 1 joined on the 31st.
        Dim punches As DataTable = Report(cs, 2, Selected(1, 2), #3/1/2024#, #3/31/2024#, "0", "DETAIL", "", "").Tables("Present_Absent")
        Assert.Equal({"9", "10", "10"}, Column(punches, "Employee Code"))
    End Sub

    <Fact>
    Public Sub PunchDetail_TwoPressesInOneMinute_ListsTheFirstOnly()
        Dim cs As String = PressedTwiceAt0902()

        ' Punch Detail (caller 2, DETAIL) with a duplicate window of 5 minutes: the second press is a duplicate.
        Dim punches As DataTable = Report(cs, 2, Selected(1), #3/1/2024#, #3/31/2024#, "0", "DETAIL", "", "").Tables("Present_Absent")
        Assert.Equal(2, punches.Rows.Count)
    End Sub

    ''' <summary>Employee 1 (code 10) of a category that drops a repeat punch within 5 minutes, pressing the
    ''' reader at 09:02:00, 09:02:40 and 18:05 on 4 March.</summary>
    Private Shared Function PressedTwiceAt0902() As String
        Dim cs As String = NewEmployees()
        Dim punch As String = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,shift_id) values (#03/01/2024#,1,'C1',#03/05/2024#,#03/04/2024 {0}#,'1',1,'IN/OUT',#03/04/2024 {0}#,'Fp','Device','D',0,1,1)"
        Execute(cs, "update employees set category_id=1", "update category_master_tra set time_value=5 where id=1 and rule_id=1",
                String.Format(punch, "09:02:00"), String.Format(punch, "09:02:40"), String.Format(punch, "18:05:00"))
        Return cs
    End Function

    <Fact>
    Public Sub PunchImage_TwoPressesInOneMinute_ListsTheFirstOnly()
        Dim cs As String = PressedTwiceAt0902()
        ' Punch Detail with photos (caller 2, PUNCH_IMAGE): the second press is a duplicate.
        Dim punches As DataTable = Report(cs, 2, Selected(1), #3/1/2024#, #3/31/2024#, "0", "PUNCH_IMAGE", "", "").Tables("Present_Absent")
        Assert.Equal({#3/4/2024 9:02:00 AM#, #3/4/2024 6:05:00 PM#}, punches.Rows.Cast(Of DataRow).Select(Function(r) CDate(r("Att_PunchRecDate"))).ToArray())
    End Sub

    <Fact>
    Public Sub RawAndDevicePunch_TwoPressesInOneMinute_ListTheFirstOnly()
        Dim cs As String = PressedTwiceAt0902()
        ' Raw punch and device punch (caller 2, RAW_PUNCH and DEVICE_PUNCH): the second press is a duplicate.
        Assert.Equal(2, Report(cs, 2, Selected(1), #3/1/2024#, #3/31/2024#, "0", "RAW_PUNCH", "", "").Tables("Present_Absent").Rows.Count)
        Assert.Equal(2, Report(cs, 2, Selected(1), #3/1/2024#, #3/31/2024#, "0", "DEVICE_PUNCH", "", "").Tables("Present_Absent").Rows.Count)
    End Sub

    <Fact>
    Public Sub PunchMatrix_TwoPressesInOneMinute_PairTheFirstWithTheOut()
        Dim cs As String = PressedTwiceAt0902()
        ' Punch Matrix (caller 2, MATRIX): the second press is a duplicate, so 09:02 is the in and 18:05 the out.
        Dim punches As DataTable = Report(cs, 2, Selected(1), #3/1/2024#, #3/31/2024#, "0", "MATRIX", "", "").Tables("Present_Absent")
        Assert.Equal({"In", "Out"}, Column(punches, "InOut"))
    End Sub

    <Fact>
    Public Sub PunchSummary_TwoPressesInOneMinute_CountAsAFullyPairedDay()
        Dim cs As String = PressedTwiceAt0902()
        ' Punch Type Summary of fully paired days (Cond1 2): the second press is a duplicate, so 09:02-18:05 pairs.
        Dim summary As DataTable = Report(cs, 2, Selected(1), #3/1/2024#, #3/31/2024#, "2", "SUMMARY", "", "").Tables("Present_Absent")
        Assert.Equal({"10"}, Column(summary, "Employee Code"))
    End Sub

    <Fact>
    Public Sub WorkingAndLeftStaff_ShowEachAddressWithItsOwnCityStateAndPinCode()
        Dim cs As String = NewEmployees()
        Execute(cs, "update employees set category_id=1", "update employees set left_date=#03/15/2024# where employee_id=2",
                "insert into country_state_city (id,name,parent_id,tag_type) values (201,'MH',39,'STATE')",
                "insert into country_state_city (id,name,parent_id,tag_type) values (202,'Pune',201,'CITY')",
                "insert into country_state_city (id,name,parent_id,tag_type) values (203,'Patna',5,'CITY')",
                "update employees set res_address1='Flat 2',res_address2='MG Road',res_city_id=202,res_state_id=201,res_country_id=39,res_pincode='411001',per_address1='House 5',per_address2='Main St',per_city_id=203,per_state_id=5,per_country_id=39,per_pincode='800001'")

        ' frm_ReportLeftJoin's Working Employees and Left Employees (caller 26) of March: the
        ' residential address, then the permanent one.
        Dim expected As String() = {"Flat 2 MG Road Pune MH-411001  INDIA|House 5 Main St Patna BIHAR-800001  INDIA"}
        For Each kind As String In {"WORKING", "LEFT"}
            Dim staff As DataTable = Report(cs, 26, Selected(1, 2), #3/1/2024#, #3/31/2024#, kind).Tables("Emp_Info_PaySlip")
            Assert.Equal(expected, staff.Rows.Cast(Of DataRow).Select(Function(r) r("Address") & "|" & r("Permanent Address")).ToArray())
        Next
    End Sub

End Class
