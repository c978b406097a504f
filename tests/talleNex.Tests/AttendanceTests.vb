' The attendance-process job on the Access database: frmPunchDownload's "Process attendance" (Yes)
' hands the downloaded employees to DalModuleFunction.Attendance_Process_All, which turns the
' punches of Tran_DeviceAttRec into the daily rows of FinalDay_Attendance.
Imports System.Windows.Forms
Imports talleNex

Public Class AttendanceTests
    <Fact>
    Public Sub ProcessAttendance_TurnsTheDaysPunchesIntoInAndOutTimes()
        Dim cs As String = NewDatabase()
        ' Two employees of the default category, shift and groups, and their punches of one Monday.
        Dim emp As String = "insert into employees (employee_id,employee_code,employee_fname,comp_id,branch_id,department_id,designation_id,grade_id,category_id,card_no,shift_id,shift_groupid,holiday_group,leave_group,autoshift_alwd,join_date,left_date,is_active) values ({0},'E{0}','Emp{0}',1,1,1,2,3,1,'10{0}',1,25,0,0,'No',#01/01/2020#,#01/01/1900#,1)"
        Dim punch As String = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,shift_id) values (#03/01/2024#,{0},'10{0}',#03/05/2024#,#03/04/2024 {1}#,'1',1,'IN/OUT',#03/04/2024 {1}#,'Fp','D','A',0,1,1)"
        Execute(cs, String.Format(emp, 1), String.Format(emp, 2),
                String.Format(punch, 1, "09:02"), String.Format(punch, 1, "13:30"), String.Format(punch, 1, "18:05"),
                String.Format(punch, 2, "10:10"), String.Format(punch, 2, "17:45"))

        ' The employees and the period of the downloaded punches, as the form keeps them.
        Dim form As New frmPunchDownload("ACCESS")
        GetType(frmPunchDownload).GetMethod("Grid_Dataset", Hidden).Invoke(form, Nothing)
        Dim grid As DataSet = GetType(frmPunchDownload).GetField("Ds_GridRec", Hidden).GetValue(form)
        For Each id As Integer In {1, 2}
            grid.Tables("Emp_Punch").Rows.Add("E" & id, "10" & id, "Emp" & id, "Delhi", "Default Dept.", "Default Desig.", #3/4/2024 9:00:00 AM#, id, 1, #3/4/2024#, #3/4/2024#)
        Next
        GetType(frmPunchDownload).GetMethod("Attendance_Process_All", Hidden).Invoke(form, Nothing)
        form.Dispose()

        ' The first and last punch of the day, the minutes between, and late and early against the 10:00-18:30 shift.
        Dim days = Query(cs, "select emp_id, in_time, out_time, tot_min, shift_late_minute, early_dep_minute, work_id from finalday_attendance where att_month=#03/04/2024# order by emp_id")
        Assert.Equal({"1|09:02|18:05|543|-58|25|1005", "2|10:10|17:45|455|10|45|1005"}, days.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r("emp_id"), CDate(r("in_time")).ToString("HH:mm"), CDate(r("out_time")).ToString("HH:mm"), r("tot_min"), r("shift_late_minute"), r("early_dep_minute"), r("work_id"))).ToArray())
    End Sub

    ''' <summary>The employee list of the manual punch and attendance process screens
    ''' (UserControl_Attendance.Fill_EmployeeGrid, "EMPPUNCH"): those who joined by the end and had not
    ''' left before the start; 01/01/1900 is "not left".</summary>
    <Fact>
    Public Sub PunchScreenEmployeeList_HoldsTheEmployeesWorkingInTheRange()
        Dim cs As String = NewDatabase()
        Dim emp As String = "insert into employees (employee_id,employee_code,employee_fname,comp_id,branch_id,department_id,designation_id,grade_id,category_id,card_no,join_date,left_date) values ({0},'E{0}','Emp{0}',1,1,1,2,3,1,'10{0}',#{1}#,#{2}#)"
        Execute(cs, String.Format(emp, 1, "01/01/2020", "01/01/1900"), String.Format(emp, 2, "01/01/2020", "03/15/2024"),
                String.Format(emp, 3, "01/01/2020", "12/31/2023"), String.Format(emp, 4, "04/10/2024", "01/01/1900"))
        Using bcl As New BCLWorkforce.BCLCommonMaster(cs, "EMPPUNCH", "ACCESS", 1)
            Dim list As DataTable = bcl.Execute_StoredProcedure("0", #3/1/2024#, #3/31/2024#, 0, "ACCESS", 0, "").Tables("Attendance_info")
            Assert.Equal({"E1", "E2"}, list.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Employee Code"))).ToArray())
        End Using
    End Sub

    ''' <summary>A day's recalculation (ATTENDANCE_PROCESS_BYID, as Leave and On Duty Entry's Save run
    ''' it) of a default night shift, 22:00-06:00: the out-punch counts up to the category's rule 18
    ''' hours (5) after the shift end, not its rule 17 hours (2).</summary>
    <Fact>
    Public Sub RecalculatedNightShift_KeepsTheOutPunchWithinTheRule18Hours()
        Dim cs As String = NewDatabase()
        Dim punch As String = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,shift_id) values (#03/01/2024#,1,'101',#03/06/2024#,#{0}#,'1',1,'IN/OUT',#{0}#,'Fp','D','A',0,1,2)"
        Execute(cs, "insert into shift_master (id,name,disp_name,shift_start,shift_end,shift_minute,expected_minute,totalbreak_no,shift_status) values (2,'Night','Night',#01/01/1900 22:00#,#01/01/1900 06:00#,480,480,0,'N')",
                "insert into employees (employee_id,employee_code,employee_fname,comp_id,branch_id,department_id,designation_id,grade_id,category_id,card_no,shift_id,shift_groupid,holiday_group,leave_group,autoshift_alwd,join_date,left_date,is_active) values (1,'E1','Emp1',1,1,1,2,3,1,'101',2,25,0,0,'No',#01/01/2020#,#01/01/1900#,1)",
                String.Format(punch, "03/04/2024 21:30"), String.Format(punch, "03/05/2024 10:30"))
        Using m As New BCLWorkforce.BCLCommonMaster(cs, "ATTENDANCE_PROCESS_BYID", "ACCESS", 1)
            m.DML_Punch("1", #3/4/2024#, #3/4/2024#, "ACCESS")
        End Using
        Dim night As DataRow = Query(cs, "select in_time, out_time, tot_min from finalday_attendance where emp_id=1 and att_month=#03/04/2024#").Rows(0)
        Assert.Equal({#3/4/2024 9:30:00 PM#, #3/5/2024 10:30:00 AM#}, {CDate(night("in_time")), CDate(night("out_time"))})
        Assert.Equal(780, CInt(night("tot_min")))
    End Sub

    ''' <summary>The same recalculation for a category whose attendance month starts on the 30th: a day
    ''' in February before it falls in the period from 30 January, and 29 March in the one from 29
    ''' February (the 30th that February lacks) to 29 March; each day is processed.</summary>
    <Fact>
    Public Sub RecalculatedDays_StartDayAMonthLacks_AreProcessedInTheirPeriods()
        Dim cs As String = NewDatabase()
        Dim punch As String = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,shift_id) values (#{0}#,1,'101',#{0}#,#{0} 09:02#,'1',1,'IN/OUT',#{0} 09:02#,'Fp','D','A',0,1,1)"
        Execute(cs, "update category_master_tra set att_start_date=#01/30/2024# where id=1",
                "insert into employees (employee_id,employee_code,employee_fname,comp_id,branch_id,department_id,designation_id,grade_id,category_id,card_no,shift_id,shift_groupid,holiday_group,leave_group,autoshift_alwd,join_date,left_date,is_active) values (1,'E1','Emp1',1,1,1,2,3,1,'101',1,25,0,0,'No',#01/01/2020#,#01/01/1900#,1)",
                String.Format(punch, "02/08/2024"), String.Format(punch, "03/29/2024"))
        Using m As New BCLWorkforce.BCLCommonMaster(cs, "ATTENDANCE_PROCESS_BYID", "ACCESS", 1)
            Assert.True(m.DML_Punch("1", #2/8/2024#, #2/8/2024#, "ACCESS"))
            Assert.True(m.DML_Punch("1", #3/29/2024#, #3/29/2024#, "ACCESS"))
        End Using
        Assert.Equal({#2/8/2024#, #3/29/2024#}, Query(cs, "select att_month from finalday_attendance where emp_id=1 and att_month in (#02/08/2024#,#03/29/2024#) order by att_month").Rows.Cast(Of DataRow)().Select(Function(r) CDate(r(0))).ToArray())
    End Sub

    ''' <summary>Daily Punch's in/out pairs (PUNCH_DAILY, type 3) of the same default night shift,
    ''' 22:00-06:00: the 10:30 out-punch falls within the rule 18 hours (5) after the shift end and
    ''' pairs with the 21:30 in-punch, as in the recalculation above.</summary>
    <Fact>
    Public Sub DailyPunchPairs_NightShift_KeepTheOutPunchWithinTheRule18Hours()
        Dim cs As String = NewDatabase()
        Dim punch As String = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,shift_id) values (#03/01/2024#,1,'101',#03/06/2024#,#{0}#,'1',1,'IN/OUT',#{0}#,'Fp','D','A',0,1,2)"
        Execute(cs, "insert into shift_master (id,name,disp_name,shift_start,shift_end,shift_minute,expected_minute,totalbreak_no,shift_status) values (2,'Night','Night',#01/01/1900 22:00#,#01/01/1900 06:00#,480,480,0,'N')",
                "insert into employees (employee_id,employee_code,employee_fname,comp_id,branch_id,department_id,designation_id,grade_id,category_id,card_no,shift_id,shift_groupid,holiday_group,leave_group,autoshift_alwd,join_date,left_date,is_active) values (1,'E1','Emp1',1,1,1,2,3,1,'101',2,25,0,0,'No',#01/01/2020#,#01/01/1900#,1)",
                String.Format(punch, "03/04/2024 21:30"), String.Format(punch, "03/05/2024 10:30"))
        Dim chosen As New DataTable()
        chosen.Columns.Add("emp_id", GetType(String))
        chosen.Rows.Add("1")
        ModGeneral.CraeteStaticBulk_EmpTable(chosen, "ACCESS", "TABLE", "Emp")
        Using m As New BCLWorkforce.BCLCommonMaster(cs, "PUNCH_DAILY", "ACCESS", 1)
            Dim pairs As DataTable = m.Execute_StoredProcedure(strstaticTable, #3/4/2024#, #3/4/2024#, 3, "ACCESS", 0, "").Tables("Attendance_info")
            Assert.Equal({"04/03/2024 21:30-05/03/2024 10:30|780"}, pairs.Rows.Cast(Of DataRow)().Select(Function(r) CDate(r("enter_time")).ToString("dd/MM/yyyy HH:mm") & "-" & CDate(r("out_time")).ToString("dd/MM/yyyy HH:mm") & "|" & r("total_min")).ToArray())
        End Using
    End Sub

    ''' <summary>Daily Punch's pairs (PUNCH_DAILY, type 3) when the reader is pressed twice within one
    ''' minute, with a duplicate window of 5 minutes: the second press is a duplicate, so the day pairs
    ''' 09:02 with 18:05.</summary>
    <Fact>
    Public Sub DailyPunchPairs_TwoPressesInOneMinute_KeepTheFirstOnly()
        Dim cs As String = PressedTwiceAt0902("18:05:00")
        Dim chosen As New DataTable()
        chosen.Columns.Add("emp_id", GetType(String))
        chosen.Rows.Add("1")
        ModGeneral.CraeteStaticBulk_EmpTable(chosen, "ACCESS", "TABLE", "Emp")
        Using m As New BCLWorkforce.BCLCommonMaster(cs, "PUNCH_DAILY", "ACCESS", 1)
            Dim pairs As DataTable = m.Execute_StoredProcedure(strstaticTable, #3/4/2024#, #3/4/2024#, 3, "ACCESS", 0, "").Tables("Attendance_info")
            Assert.Equal({"09:02-18:05|543"}, pairs.Rows.Cast(Of DataRow)().Select(Function(r) CDate(r("enter_time")).ToString("HH:mm") & "-" & CDate(r("out_time")).ToString("HH:mm") & "|" & r("total_min")).ToArray())
        End Using
    End Sub

    ''' <summary>An employee whose category drops a repeat punch within 5 minutes (rule 1), pressing the
    ''' reader at 09:02:00 and 09:02:40 and then at the given times of Monday 4 March.</summary>
    Private Shared Function PressedTwiceAt0902(ByVal ParamArray times As String()) As String
        Dim cs As String = NewDatabase()
        Dim punch As String = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,shift_id) values (#03/01/2024#,1,'101',#03/05/2024#,#03/04/2024 {0}#,'1',1,'IN/OUT',#03/04/2024 {0}#,'Fp','D','A',0,1,1)"
        Execute(cs, {"update category_master_tra set time_value=5 where id=1 and rule_id=1", "insert into employees (employee_id,employee_code,employee_fname,comp_id,branch_id,department_id,designation_id,grade_id,category_id,card_no,shift_id,shift_groupid,holiday_group,leave_group,autoshift_alwd,join_date,left_date,is_active) values (1,'E1','Emp1',1,1,1,2,3,1,'101',1,25,0,0,'No',#01/01/2020#,#01/01/1900#,1)"}.Concat({"09:02:00", "09:02:40"}.Concat(times).Select(Function(t) String.Format(punch, t))).ToArray())
        Return cs
    End Function

    ''' <summary>Punch Correction's pairs (EMPPUNCHDTL) of that day: the second press is a duplicate,
    ''' so 09:02 pairs with 18:05.</summary>
    <Fact>
    Public Sub PunchCorrectionPairs_TwoPressesInOneMinute_KeepTheFirstOnly()
        Dim cs As String = PressedTwiceAt0902("18:05:00")
        Using m As New BCLWorkforce.BCLCommonMaster(cs, "EMPPUNCHDTL", "ACCESS", 1)
            Dim pairs As DataTable = m.Execute_StoredProcedure("1", #3/4/2024#, #3/4/2024#, 0, "ACCESS", 0, "").Tables("Attendance_info")
            Assert.Equal({"09:02-18:05|543"}, pairs.Rows.Cast(Of DataRow)().Select(Function(r) CDate(r("enter_time")).ToString("HH:mm") & "-" & CDate(r("out_time")).ToString("HH:mm") & "|" & r("total_min")).ToArray())
        End Using
    End Sub

    ''' <summary>The attendance process (ATTENDANCE_PROCESS_ALL) of that day, with lunch 13:00-13:45 and
    ''' the category's rule 7 (deduct punched breaks) on: the second press is a duplicate, so only the
    ''' lunch is deducted from the 543 minutes.</summary>
    <Fact>
    Public Sub ProcessAttendance_TwoPressesInOneMinute_DeductOnlyTheLunchBreak()
        Dim cs As String = PressedTwiceAt0902("13:00:00", "13:45:00", "18:05:00")
        Execute(cs, "update category_master_tra set applied=1 where id=1 and rule_id=7")
        Dim chosen As New DataTable()
        chosen.Columns.Add("emp_id", GetType(String))
        chosen.Rows.Add("1")
        ModGeneral.CraeteStaticBulk_EmpTable(chosen, "ACCESS", "TABLE", "Emp")
        Using m As New BCLWorkforce.BCLCommonMaster(cs, "ATTENDANCE_PROCESS_ALL", "ACCESS", 1)
            m.Execute_StoredProcedure(strstaticTable, #3/4/2024#, #3/4/2024#, 0, "ACCESS", 0, "")
        End Using
        Dim day As DataRow = Query(cs, "select break_minute, tot_min from finalday_attendance where emp_id=1 and att_month=#03/04/2024#").Rows(0)
        Assert.Equal("45|498", day(0) & "|" & day(1))
    End Sub

    ''' <summary>The same day recalculated (ATTENDANCE_PROCESS_BYID): only the lunch is deducted.</summary>
    <Fact>
    Public Sub RecalculatedDay_TwoPressesInOneMinute_DeductOnlyTheLunchBreak()
        Dim cs As String = PressedTwiceAt0902("13:00:00", "13:45:00", "18:05:00")
        Execute(cs, "update category_master_tra set applied=1 where id=1 and rule_id=7")
        Using m As New BCLWorkforce.BCLCommonMaster(cs, "ATTENDANCE_PROCESS_BYID", "ACCESS", 1)
            Assert.True(m.DML_Punch("1", #3/4/2024#, #3/4/2024#, "ACCESS"))
        End Using
        Dim day As DataRow = Query(cs, "select break_minute, tot_min from finalday_attendance where emp_id=1 and att_month=#03/04/2024#").Rows(0)
        Assert.Equal("45|498", day(0) & "|" & day(1))
    End Sub

    ''' <summary>The manual punch screens (UserControl_Attendance) in the main window's panel: Daily
    ''' Punch on a database whose attendance month is not set opens on today with its employees, and
    ''' Employee Wise Punch's search with a branch and a department chosen, company and category left
    ''' on All, finds the employees of that branch and department.</summary>
    <Fact>
    Public Sub PunchScreens_OpenWithNoAttendanceMonthAndSearchWithinTheChosenBranchAndDepartment()
        Dim cs As String = NewSession()
        Dim emp As String = "insert into employees (employee_id,employee_code,employee_fname,employee_lname,comp_id,branch_id,department_id,designation_id,category_id,card_no,shift_id,shift_groupid,join_date,left_date) values ({0},'{1}','Emp{0}','K',1,1,1,2,1,'10{0}',1,25,#2024-01-01#,#1900-01-01#)"
        Execute(cs, String.Format(emp, 1, "E1"), String.Format(emp, 2, "X2"))
        m_Variable.blnIsPayroll = False
        Using main As New Form()
            main.Show()
            Execute(cs, "delete from calc_month")
            Dim daily As New UserControl_Attendance("PUNCH_DAILY", "Daily Punch Details", "menuDailyPunch")
            main.Controls.Add(daily)
            Assert.Equal(Today, Find(Of DateTimePicker)(daily, "dtp_To").Value.Date)
            Assert.Equal(2, Find(Of DataGridView)(daily, "dgvMain").RowCount)
            main.Controls.Remove(daily)
            daily.Dispose()

            Dim screen As New UserControl_Attendance("PUNCH", "Employee Wise Punch Details", "menuEmpWisePunch")
            main.Controls.Add(screen)
            Find(Of talleNex.CustomComboBox)(screen, "ddl_Branch").SelectedIndex = 1
            Find(Of talleNex.CustomComboBox)(screen, "ddl_Department").SelectedIndex = 1
            Dim grid As DataGridView = Find(Of DataGridView)(screen, "dgvMain")
            grid.CurrentCell = grid.Rows(0).Cells("Employee Code")
            Find(Of TextBox)(screen, "txt_Search").Text = "E"
            Assert.Equal({"E1"}, grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Employee Code").Value)).ToArray())
        End Using
    End Sub
End Class
