Imports System.Windows.Forms
Imports BCLWorkforce
Imports talleNex

''' <summary>Leave and Holiday: Leave Entry's Delete, the year-end Leave Process and Comp Off Entry's New, on the Access database.</summary>
Public Class LeaveTests

    ''' <summary>Employee 1 in the default leave group (1), whose CL (20) carries up to 10 days, with a
    ''' CL row of last year (balance 5) or of this year (balance 10, one 1-day CL taken today).</summary>
    Friend Shared Function LeaveSession(ByVal forYear As Date, ByVal balance As Integer) As String
        Dim cs As String = NewSession()
        Execute(cs, "insert into employees (employee_id,employee_code,employee_fname,gender,comp_id,branch_id,department_id,designation_id,grade_id,category_id,card_no,shift_id,shift_groupid,leave_group,join_date,left_date) values (1,'E1','Asha','Male',1,1,1,2,3,1,'101',1,25,1,#2024-01-01#,#1900-01-01#)",
                "update leavegroup_master set carry_forward_alwd='Yes',max_carry_forward=10 where id=1 and leave_id=20",
                "insert into emp_leave (employee_id,leave_group,leave_id,opening,balance,carry_forward,for_year,Previous_Balance,Already_Availed) values (1,1,20,12," & balance & ",0,#" & forYear.ToString("yyyy-MM-dd") & "#,0,0)")
        Return cs
    End Function

    ' Leave Entry > Modify (and Employee Master's leave calendar > Delete Leave) > Delete of a CL:
    ' the CL row of emp_leave takes the day back, and "Update Emp Leave Failed" is not shown.
    <Fact>
    Public Sub LeaveEntry_Delete_GivesTheDayBackToTheBalance()
        Dim cs As String = LeaveSession(New Date(Today.Year, 1, 1), 10)
        Execute(cs, "insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,leave_status,taken,is_approved,leave_group) values (1,1,20,#" & Today.ToString("yyyy-MM-dd") & "#,#" & Today.ToString("yyyy-MM-dd") & "#,'Full Day',1,'A',1)")
        Dim shown As New List(Of String)
        Using form As New frmLevEntry("MODIFY", "Employee On Duty Entry", 1, Nothing, "LEAVE_DELETE", Nothing, Nothing, "Asha", 1, "ACCESS")
            form.Show()
            Dim grid As DataGridView = Find(Of DataGridView)(form, "dgv_LeaveTaken")
            grid.CurrentCell = grid.Rows(0).Cells("leave_type")
            Answering("MessageBoxForm", Sub(box) shown.Add(AnswerMessage(box)), AddressOf form.DeleteToolStripMenuItem.PerformClick)
            form.Close()
        End Using
        ' The day's attendance re-run may show the DAL's own "table ... already exists" now and then
        ' (its staging tables take names of 1 to 1001 at random), which is not this job's.
        Assert.Equal("Are you sure to delete selected record", shown(0))
        Assert.DoesNotContain(shown, Function(text) text.Contains("Update Emp Leave Failed"))
        Assert.Empty(Query(cs, "select id from emp_leave_entry").Rows)
        Assert.Equal(11.0, Query(cs, "select balance from emp_leave where employee_id=1 and leave_id=20").Rows(0)(0))
    End Sub

    ' Leave Entry > New of a 1-day CL for an employee with CL rows of last year (balance 5) and of
    ' this year (balance 10): this year's balance takes the day, and last year's keeps its 5.
    <Fact>
    Public Sub LeaveEntry_New_TakesTheDayOffThisYearsBalanceOnly()
        Dim cs As String = LeaveSession(New Date(Today.Year - 1, 1, 1), 5)
        Execute(cs, "insert into emp_leave (employee_id,leave_group,leave_id,opening,balance,carry_forward,for_year,Previous_Balance,Already_Availed) values (1,1,20,12,10,0,#" & New Date(Today.Year, 1, 1).ToString("yyyy-MM-dd") & "#,0,0)")
        Using bcl As New BCLCommonMaster(cs, "LEAVE_ENTRY", "ACCESS", 1)
            Dim entry As DataSet = bcl.GetNewMasterDS()
            Dim row As DataRow = entry.Tables("Master_info").NewRow()
            row("id") = 1 : row("employee_id") = 1 : row("leave_group") = 1 : row("leave_id") = 20
            row("leave_from") = Today : row("leave_till") = Today : row("leave_status") = "Full Day" : row("taken") = 1 : row("is_approved") = "A"
            entry.Tables("Master_info").Rows.Add(row)
            Assert.True(bcl.AddMaster(entry, "ACCESS"))
        End Using
        Assert.Equal({5.0, 9.0}, Query(cs, "select balance from emp_leave where employee_id=1 and leave_id=20 order by for_year").Rows.Cast(Of DataRow).Select(Function(r) CDbl(r(0))).ToArray())
    End Sub

    ' Leave and Holiday > Holiday Group, Modify: a holiday unticked before Update leaves the group,
    ' whose rows of that year are replaced by the ticked ones.
    <Fact>
    Public Sub HolidayGroup_Modify_UntickedHolidayLeavesTheGroup()
        Dim cs As String = NewSession()
        Execute(cs, "insert into holiday_master (id,name,holiday_date,category,remarks) values (1,'New Year',#2026-01-01#,'National','')",
                "insert into holiday_master (id,name,holiday_date,category,remarks) values (2,'Christmas',#2026-12-25#,'National','')",
                "insert into holidaygroup_master (id,holiday_id,group_name,remarks) values (1,1,'Office','')",
                "insert into holidaygroup_master (id,holiday_id,group_name,remarks) values (1,2,'Office','')")
        Dim chosen As DataTable = Query(cs, "select id, group_name, remarks from holidaygroup_master where holiday_id=1")
        Dim shown As New List(Of String)
        Using form As New frm_HolidayGroup("MODIFY", "Holiday Group Master", 1, chosen, "", "ACCESS", 2026)
            form.Show()
            Dim grid As DataGridView = Find(Of DataGridView)(form, "dgv_HolidayList")
            Dim christmas As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("name").Value) = "Christmas")
            grid.CurrentCell = christmas.Cells("chk")
            christmas.Cells("chk").Value = 0
            grid.CurrentCell = christmas.Cells("name")
            Answering("MessageBoxForm", Sub(box) shown.Add(AnswerMessage(box)), AddressOf Find(Of Button)(form, "btn_Save").PerformClick)
        End Using
        Assert.Equal({ConfirmationMessage(MessageBoxMessage.Update), ResultMessage(MessageBoxMessage.Update)}, shown.ToArray())
        Assert.Equal({1}, Query(cs, "select holiday_id from holidaygroup_master where id=1").Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToArray())
    End Sub

    ' Leave Entry > View: the entry's dates are locked like its other fields.
    <Fact>
    Public Sub LeaveEntry_View_LocksTheDates()
        Dim cs As String = LeaveSession(New Date(Today.Year, 1, 1), 10)
        Execute(cs, "insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,leave_status,taken,is_approved,leave_group) values (1,1,20,#" & Today.ToString("yyyy-MM-dd") & "#,#" & Today.ToString("yyyy-MM-dd") & "#,'Full Day',1,'A',1)")
        Using form As New frmLevEntry("VIEW", "Employee Leave Entry", 1, Nothing, "LEAVEFROM_EMP", Today, Today, "Asha", 1, "ACCESS")
            form.Show()
            Assert.False(Find(Of DateTimePicker)(form, "dtpFrom").Enabled Or Find(Of DateTimePicker)(form, "dtpTo").Enabled)
        End Using
    End Sub

    ' Leave Entry > New for an employee with no join date: the form loads as for any other, with no
    ' error shown and the employee's leave balances listed.
    <Fact>
    Public Sub LeaveEntry_New_OpensForAnEmployeeWithoutAJoinDate()
        Dim cs As String = LeaveSession(New Date(Today.Year, 1, 1), 10)
        Execute(cs, "update employees set join_date=null where employee_id=1")
        Dim shown As New List(Of String)
        Using form As New frmLevEntry("NEW", "Employee Leave Entry", 1, Nothing, "LEAVEFROM_EMP", Today, Today, "Asha", 1, "ACCESS")
            Answering("MessageBoxForm", Sub(box) shown.Add(AnswerMessage(box)), AddressOf form.Show)
            Assert.Empty(shown)
            Assert.Equal(1, Find(Of DataGridView)(form, "dgv_LeaveBalance").Rows.Count)
        End Using
    End Sub

    ' Leave Entry > Save on Access: the clash checks find a new leave that ends inside another, and
    ' a day of a month already closed for the employee.
    <Fact>
    Public Sub LeaveEntry_Checks_FindALeaveEndingInAnotherAndAClosedMonth()
        Dim cs As String = LeaveSession(New Date(2024, 1, 1), 10)
        Execute(cs, "insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,leave_status,taken,is_approved,leave_group) values (1,1,20,#2024-03-10#,#2024-03-12#,'Full Day',3,'A',1)",
                "insert into FinalDay_Attendance (Att_month,Emp_id,Card_Number,Dev_Id,comp_id,calc_mode) values (#2024-02-05#,1,'101','1',1,'M')")
        ' As frmLevEntry checks a new entry (id 2).
        Using objCommon As New BCLCommonMaster(cs, "LEAVE_ENTRY", "ACCESS", 1)
            Assert.True(objCommon.IsAlreadyDate(2, 1, "validate_till", #3/8/2024#, #3/11/2024#, "ACCESS", 20))
            Assert.False(objCommon.IsAlreadyDate(2, 1, "validate_till", #3/6/2024#, #3/8/2024#, "ACCESS", 20))
            Assert.True(objCommon.IsAlreadyDate(2, 1, "att_month", #2/5/2024#, #2/5/2024#, "ACCESS", 20))
        End Using
    End Sub

    ' Leave Encashment > Save on Access: the month check finds a month already encashed.
    <Fact>
    Public Sub LeaveEncashment_Check_FindsAMonthAlreadyEncashed()
        Dim cs As String = LeaveSession(New Date(2024, 1, 1), 10)
        Execute(cs, "insert into leave_encash_entry (att_month,emp_id,leave_group,leave_id,encash_days) values (#2024-04-01#,1,1,20,2)")
        ' As frmLevEncashEntry checks a new entry.
        Using objCommon As New BCLCommonMaster(cs, "LEAVE_ENCASHMENT", "ACCESS", 1)
            Assert.True(objCommon.IsAlreadyDate(0, 1, "validate_encash", #4/1/2024#, #1/1/1900#, "ACCESS", 20))
            Assert.False(objCommon.IsAlreadyDate(0, 1, "validate_encash", #5/1/2024#, #1/1/1900#, "ACCESS", 20))
        End Using
    End Sub

    ' Leave Entry > Leave Process > Save for January of this year on Access: it asks, says it is
    ' done, and carries last year's CL balance into the new year's opening and balance.
    <Fact>
    Public Sub LeaveProcess_Save_CarriesLastYearsBalanceIntoTheNewYear()
        Dim cs As String = LeaveSession(New Date(Today.Year - 1, 1, 1), 5)
        Dim shown As New List(Of String)
        Using form As New frmLeaveProcess("LEAVE_ENTRY", "All", "All", "All", "All", "Leave Grp", New Date(Today.Year, 1, 1), New Date(Today.Year, 1, 1), "ACCESS")
            form.Show()
            Answering("MessageBoxForm", Sub(box) shown.Add(AnswerMessage(box)), AddressOf Find(Of Button)(form, "btn_Save").PerformClick)
        End Using
        Assert.Equal({"Are you sure to Leave Process for year - " & Today.Year & " ", "Leave processed successfully"}, shown)
        Dim carried As DataRow = Query(cs, "select opening,balance,carry_forward from emp_leave where employee_id=1 and leave_id=20 and year(for_year)=" & Today.Year).Rows(0)
        Assert.Equal({17.0, 17.0, 5.0}, {carried("opening"), carried("balance"), carried("carry_forward")})
    End Sub

    ' Leave Entry import > Process: leave dates in the short form that the sheet's check takes
    ' (5/3/2024) are saved too, and each leave is taken off the balance.
    <Fact>
    Public Sub LeaveEntryImport_Process_SavesDatesInTheShortForm()
        Dim cs As String = LeaveSession(New Date(2024, 1, 1), 10)
        Dim sheet As New DataTable()
        For Each name As String In {"Employee Name", "Employee Code", "Leave Type", "Leave From", "Leave Till", "Duration", "Approved By", "Reason", "Remarks"}
            sheet.Columns.Add(name)
        Next
        sheet.Rows.Add("Asha", "E1", "CL", "5/3/2024", "6/3/2024", "Full Day", "", "Fever", "")
        sheet.Rows.Add("Asha", "E1", "CL", "11/03/2024", "11/03/2024", "Half Day", "", "", "")
        Dim ds As New DataSet(), message As String = "", wrong As DataTable = Nothing
        ds.Tables.Add(sheet)
        Using m As New BCLWorkforce.BCLCommonMaster(cs, "IMPORT_EMP_LEAVE_ENTRY", "ACCESS", 1)
            Assert.True(m.func_SaveExlDataInDB(ds, "ACCESS", message, wrong), message)
        End Using
        Assert.Equal({#3/5/2024#, #3/11/2024#}, Query(cs, "select leave_from from emp_leave_entry order by id").Rows.Cast(Of DataRow).Select(Function(r) CDate(r(0))).ToArray())
        Assert.Equal(7.5, Query(cs, "select balance from emp_leave where employee_id=1 and leave_id=20").Rows(0)(0))
    End Sub

    ' Comp-Off Entry's Save asks whether leave is already taken in the chosen days (EXISTCOFFDATE):
    ' the employee's own leave that runs through them, not another employee's.
    <Fact>
    Public Sub CompOffEntry_FindsTheEmployeesOwnLeaveInTheChosenDays()
        Dim cs As String = NewDatabase()
        Execute(cs, "insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,leave_status,is_approved) values (1,1,20,#2024-05-05#,#2024-05-07#,'Full Day','A')",
                "insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,leave_status,is_approved) values (2,2,20,#2024-05-08#,#2024-05-08#,'Full Day','A')")
        Using m As New BCLWorkforce.BCLCommonMaster(cs, "EXISTCOFFDATE", "ACCESS", 1)
            Dim taken As DataTable = m.Execute_StoredProcedure("1", #5/6/2024#, #5/8/2024#, 0, "ACCESS", 0, "").Tables("Attendance_info2")
            Assert.Equal({"1"}, taken.Rows.Cast(Of DataRow)().Select(Function(r) Convert.ToString(r("id"))).ToArray())
        End Using
    End Sub

    ' Leave Entry's leaves taken, where the category deducts weekly offs and its attendance month
    ' starts on the 26th: a leave on Friday 8 and Saturday 9 March falls in the period from 26
    ' February, not from 26 March, so its second weekly off (Saturday) is not counted.
    <Fact>
    Public Sub LeavesTaken_LeaveOutTheSecondWeeklyOffOfThePeriodThatHoldsTheLeave()
        Dim cs As String = LeaveSession(#1/1/2024#, 10)
        Execute(cs, "update category_master_tra set second_weekly_off='Saturday',att_start_date=#2024-01-26# where id=1",
                "update category_master_tra set applied=1 where id=1 and rule_id=25", SecondWeekTicked,
                "insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,leave_status,taken,is_approved,leave_group) values (1,1,20,#2024-03-08#,#2024-03-09#,'Full Day',2,'A',1)")
        Using m As New BCLWorkforce.BCLCommonMaster(cs, "EMP_LEAVE_TAKEN", "ACCESS", 1)
            Assert.Equal(1D, CDec(m.GetMasterById(1, Nothing, "ACCESS").Tables("Master_info").Rows(0)("taken")))
        End Using
    End Sub

    ''' <summary>Category Master's second weekly off ticked for the second week alone.</summary>
    Private Const SecondWeekTicked As String = "insert into secondweeklyoff_tra (date_apply,category_id,weeklyoff_status,day_status,weekday_no) select top 1 applicable_date,1,'Second','Full Day',2 from category_master_tra where id=1"

    ' The same, with a leave on Saturday 2 March, the period's first Saturday: the second weekly
    ' off is ticked for the second week only, so the day counts.
    <Fact>
    Public Sub LeavesTaken_CountASaturdayOfAWeekThatTheSecondWeeklyOffDoesNotTick()
        Dim cs As String = LeaveSession(#1/1/2024#, 10)
        Execute(cs, "update category_master_tra set second_weekly_off='Saturday',att_start_date=#2024-01-26# where id=1",
                "update category_master_tra set applied=1 where id=1 and rule_id=25", SecondWeekTicked,
                "insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,leave_status,taken,is_approved,leave_group) values (1,1,20,#2024-03-02#,#2024-03-02#,'Full Day',1,'A',1)")
        Using m As New BCLWorkforce.BCLCommonMaster(cs, "EMP_LEAVE_TAKEN", "ACCESS", 1)
            Assert.Equal(1D, CDec(m.GetMasterById(1, Nothing, "ACCESS").Tables("Master_info").Rows(0)("taken")))
        End Using
    End Sub

    ' Leave Entry's check that a leave neither starts nor ends on a weekly off (validate_wo_ho),
    ' where the attendance month starts on the 30th and the second weekly off is the period's last
    ' Saturday: Saturday 29 March 2025 falls in the period from 28 February (the 30th that February
    ' lacks) to 29 March, and is that weekly off.
    <Fact>
    Public Sub LeaveEntryCheck_StartDayAMonthLacks_FindsTheSecondWeeklyOffOfThePeriodThatHoldsTheDay()
        Dim cs As String = LeaveSession(#1/1/2025#, 10)
        Execute(cs, "update category_master_tra set second_weekly_off='Saturday',att_start_date=#2025-01-30# where id=1",
                SecondWeekTicked.Replace(",2 from", ",100 from"))
        Using m As New BCLWorkforce.BCLCommonMaster(cs, "LEAVE_ENTRY", "ACCESS", 1)
            Assert.True(m.IsAlreadyDate(0, 1, "validate_wo_ho", #3/29/2025#, #3/29/2025#, "ACCESS", 20))
        End Using
    End Sub

    ' The same Save with CL rows of the two years before: the carry is last year's balance (5),
    ' not the largest balance of any year (9, two years back).
    <Fact>
    Public Sub LeaveProcess_Save_CarriesLastYearsBalance_NotAnEarlierYears()
        Dim cs As String = LeaveSession(New Date(Today.Year - 1, 1, 1), 5)
        Execute(cs, "insert into emp_leave (employee_id,leave_group,leave_id,opening,balance,carry_forward,for_year,Previous_Balance,Already_Availed) values (1,1,20,12,9,0,#" & New Date(Today.Year - 2, 1, 1).ToString("yyyy-MM-dd") & "#,0,0)")
        Using form As New frmLeaveProcess("LEAVE_ENTRY", "All", "All", "All", "All", "Leave Grp", New Date(Today.Year, 1, 1), New Date(Today.Year, 1, 1), "ACCESS")
            form.Show()
            Answering("MessageBoxForm", Sub(box) AnswerMessage(box), AddressOf Find(Of Button)(form, "btn_Save").PerformClick)
        End Using
        Assert.Equal(5.0, Query(cs, "select carry_forward from emp_leave where employee_id=1 and leave_id=20 and year(for_year)=" & Today.Year).Rows(0)(0))
    End Sub

    ' Comp Off Entry > New, saved after another leave entry was saved since the form opened: the
    ' comp-off day and the entry take the same Tran_id, which links them for Consumed and Delete.
    <Fact>
    Public Sub CompOffEntry_New_LinksTheDayTakenToTheEntry()
        Dim cs As String = LeaveSession(New Date(Today.Year, 1, 1), 10)
        Execute(cs, "insert into emp_common_master (id,name,tag_type) values (900,'Ravi','LEAVE_APPROVAL')",
                "insert into emp_compoffdays (Att_month,Emp_id,work_id,Is_used,Tran_id,agnst_tag) values (#" & Today.AddDays(-7).ToString("yyyy-MM-dd") & "#,1,1005,False,0,'ATT')")
        Dim employee As New DataTable()
        employee.Columns.Add("leave_group", GetType(Integer)) : employee.Columns.Add("Employee Name")
        employee.Rows.Add(1, "Asha")
        Using form As New FrmCompOffEntry("NEW", "Comp Off Entry", 1, employee, "", 1, "ACCESS")
            form.Show()
            Execute(cs, "insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,leave_status,taken,is_approved,leave_group,Tran_id) values (1,1,20,#" & Today.AddDays(-1).ToString("yyyy-MM-dd") & "#,#" & Today.AddDays(-1).ToString("yyyy-MM-dd") & "#,'Full Day',1,'A',1,1)")
            Assert.True(form.AddCompoffLeaveEntry())
        End Using
        Assert.Equal(Query(cs, "select Tran_id from emp_leave_entry where leave_id=1010").Rows(0)(0), Query(cs, "select Tran_id from emp_compoffdays where Emp_id=1").Rows(0)(0))
    End Sub

    ' Comp Off Entry > Consumed, from April to 15 May 2024: the comp-off day of 20 April shows and
    ' the one of 20 May, after the To date, does not.
    <Fact>
    Public Sub ConsumedCompOff_ShowsTheDaysFromTheFromMonthToTheToDate()
        Dim cs As String = LeaveSession(#1/1/2024#, 10)
        Execute(cs, "insert into emp_compoffdays (Att_month,Emp_id,work_id,Is_used,Taken_date,Tran_id,agnst_tag) values (#2024-04-20#,1,1005,True,#2024-05-02#,1,'ATT')",
                "insert into emp_compoffdays (Att_month,Emp_id,work_id,Is_used,Taken_date,Tran_id,agnst_tag) values (#2024-05-20#,1,1005,True,#2024-06-03#,2,'ATT')",
                "insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,leave_status,taken,is_approved,leave_group,Tran_id) values (1,1,1010,#2024-05-02#,#2024-05-02#,'Full Day',1,'A',1,1)",
                "insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,leave_status,taken,is_approved,leave_group,Tran_id) values (2,1,1010,#2024-06-03#,#2024-06-03#,'Full Day',1,'A',1,2)")
        Using form As New frmConsumedCompoff("CONSUMED", "Consumed detail", 1, Nothing, "", 0, "ACCESS")
            form.Show()
            Find(Of DateTimePicker)(form, "dtp_FromConsumed").Value = #4/1/2024#
            Find(Of DateTimePicker)(form, "dtp_ToConsumed").Value = #5/15/2024#
            Dim shown As DataTable = CType(Find(Of DataGridView)(form, "Dgv_Consumed").DataSource, DataTable)
            Assert.Equal({"20-04-2024"}, shown.Rows.Cast(Of DataRow)().Select(Function(r) Convert.ToString(r("Att_month"))).ToArray())
        End Using
    End Sub

    ' Employee Master > Modify, leave grid: the CL credited monthly (1 a month) of an employee who
    ' joined before this leave year is counted from the year's first month, not from the month of
    ' joining, so its current balance is one day a month of this year up to the attendance month.
    <Fact>
    Public Sub LeaveGrid_Modify_CreditsTheMonthsOfThisLeaveYearOnly()
        Dim cs As String = LeaveSession(New Date(Today.Year, 1, 1), 10)
        Using m As New BCLWorkforce.BCLCommonMaster(cs, "FILL_EMP_LEAVE_MODIFY", "ACCESS", 1)
            Dim cl As DataRow = m.GetMasterById(1, "01/01/1900", "ACCESS", 0).Tables("Master_info").Select("leave_id=20")(0)
            Assert.Equal(CDec(Today.Month), CDec(cl("current_balance")))
        End Using
    End Sub
End Class
