' The program's Access SQL as Jet takes it, through the program's own DAL calls: Yes/No fields,
' 0x, a statement in parentheses, transactions, the type of a computed column without rows; and
' the Access queries of Change Payroll Month.
Imports BCLWorkforce
Imports talleNex

Public Class JetStandInTests

    ''' <summary>A row of the tag's master as its form builds it, saved through AddMaster.</summary>
    Private Shared Sub AddMaster(ByVal cs As String, ByVal tag As String, ByVal ParamArray values() As Object)
        Using m As New BCLCommonMaster(cs, tag, "ACCESS")
            Dim ds As DataSet = m.GetNewMasterDS()
            Dim row As DataRow = ds.Tables("Master_info").NewRow()
            ' The form's empty text boxes give ''.
            For Each c As DataColumn In row.Table.Columns
                If c.DataType Is GetType(String) Then row(c) = ""
            Next
            For i As Integer = 0 To values.Length - 1 Step 2
                row(CStr(values(i))) = values(i + 1)
            Next
            ds.Tables("Master_info").Rows.Add(row)
            Assert.True(m.AddMaster(ds, "ACCESS"))
        End Using
    End Sub

    <Fact>
    Public Sub YesNoField_GivenOne_IsTrue()
        Dim cs As String = NewDatabase()
        ' A ticked box, as frm_BankMaster and frm_Salary_Calc_Month give it: 1.
        AddMaster(cs, "BANKMST", "id", 1, "bank_name", "City Bank", "is_active", 1, "cdate", Now, "cuser", 1)
        ' A new month taken as the calculation month, which the other months give up first.
        Execute(cs, "update Calc_month set isCalcMonth= 0 where id<>2")
        AddMaster(cs, "CALC_MONTH", "id", 2, "att_month", #3/1/2024#, "iscalcMonth", 1, "IsCalcSalary", 1, "cuser", 1, "cdate", Today)
        ' frm_BankMaster ticks its box where is_active = True.
        Using m As New BCLCommonMaster(cs, "BANKMST", "ACCESS")
            Assert.True(m.GetMaster(0, "ACCESS").Tables("Master_info").Rows(0)("is_active") = True)
        End Using
        ' The attendance month of Attendance Process and the home screen (isCalcMonth=True).
        Using m As New BCLCommonMaster(cs, "CALC_MONTH_FOR_ATTEN", "ACCESS")
            Assert.Equal(#3/1/2024#, m.GetMasterById(0, Nothing, "ACCESS", 0).Tables(0).Rows(0)("att_month"))
        End Using
    End Sub

    <Fact>
    Public Sub ChangePayrollMonth_ListsItsYears_AndFindsAMonthTakenTwice()
        Dim cs As String = NewDatabase()
        ' The first start's month (id 1, this month) and March 2024.
        AddMaster(cs, "CALC_MONTH", "id", 2, "att_month", #3/1/2024#, "iscalcMonth", 0, "IsCalcSalary", 0, "cuser", 1, "cdate", Today)
        Using m As New BCLCommonMaster(cs, "PAYROLL_YEAR", "ACCESS", 1)
            Assert.Equal({Today.Year, 2024}, m.GetMaster(0, "ACCESS").Tables("Master_info").Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("PayrollYear"))).ToArray())
        End Using
        ' frm_Salary_Calc_Month's check for a new month (id 3).
        Using form As New frm_Salary_Calc_Month("NEW", Nothing, "ACCESS")
            Assert.True(form.IsAlreadyExistMonth(#3/1/2024#, 3))
            Assert.False(form.IsAlreadyExistMonth(#4/1/2024#, 3))
        End Using
    End Sub

    <Fact>
    Public Sub CalcMonth_TakingTheMonthFlagButNotTheSalaryFlag_LeavesTheFlagsAsTheyWere()
        Dim cs As String = NewSession()
        AddMaster(cs, "CALC_MONTH", "id", 2, "att_month", #3/1/2024#, "iscalcMonth", 0, "IsCalcSalary", 0, "cuser", 1, "cdate", Today)
        ' Modify March 2024, tick both flags, Save: Yes to the month's question, No to the salary's.
        Using form As New frm_Salary_Calc_Month("MODIFY", Query(cs, "select * from Calc_Month where id=2"), "ACCESS")
            Answering("MessageBoxForm", Sub(box) box.DialogResult = If(AnswerMessage(box).StartsWith("Calculation Salary"), Windows.Forms.DialogResult.No, Windows.Forms.DialogResult.Yes),
                Sub()
                    form.Show()
                    Find(Of Windows.Forms.CheckBox)(form, "chk_Calc_Month").Checked = True
                    Find(Of Windows.Forms.CheckBox)(form, "chk_Calc_Salary").Checked = True
                    Find(Of Windows.Forms.Button)(form, "btn_Save").PerformClick()
                End Sub)
        End Using
        ' The first start's month still holds the month flag.
        Assert.Equal(1, CInt(Query(cs, "select id from Calc_Month where IsCalcMonth=True").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub UserMaster_ListsTheUsersWithoutAPhoto()
        Dim cs As String = NewDatabase()
        blnAccess = True
        blnSqlServer = False
        Using config As New frmDdConfig()
            Assert.True(config.Add_User(cs))
        End Using
        ' Its query gives 0x for a missing photo.
        Using u As New BCLUser(cs, "ACCESS")
            Dim users As DataTable = u.GetUser_Info("ACCESS").Tables("Users_info")
            Assert.Equal("Admin", users.Rows(0)("login_name"))
            Assert.Empty(DirectCast(users.Rows(0)("img_data"), Byte()))
        End Using
    End Sub

    <Fact>
    Public Sub FingerBackup_ReachesTheBackup_AndRestoreListsTheTargetDevices()
        Dim cs As String = NewDatabase()
        ' A second terminal beside the first start's device 1 (Attendance), of the same BIndex.
        Execute(cs, "insert into Device_info (Dev_Id,Dev_Code,Dev_Name,Dev_Location,Dev_WorkingStat,Product,BIndex) values (2,'2','Store','1','ONLINE','SY-150',1)",
                "insert into Temp_Mst_DevBackup (Device_Id,Enroll_No,EnrollName,Finger_No,Privilige_,Backup_Date) values ('1','101','Asha',0,0,#03/04/2024#)")
        ' As frmBackUpFingre after the fingers are staged, and frm_BackupRestorePunch for device 1.
        Using d As New BCLDevice(cs, 0, "ACCESS")
            d.InsertDeviceBackUP("InsertDeviceBackUP", "ACCESS", "")
            Assert.Equal("101", Query(cs, "select Enroll_No from Mst_DevBackup").Rows(0)(0))
            Assert.Equal({"Attendance", "Store"}, d.GetToDevice(1, "ACCESS").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Dev_Name"))).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub OnDutyRecalculation_ProcessesTheDayWhileTheStartDayIsReadInATransaction()
        Dim cs As String = NewDatabase()
        Execute(cs, "insert into employees (employee_id,employee_code,employee_fname,comp_id,branch_id,department_id,designation_id,grade_id,category_id,card_no,shift_id,shift_groupid,holiday_group,leave_group,autoshift_alwd,join_date,left_date,is_active) values (1,'E1','Emp1',1,1,1,2,3,1,'101',1,25,0,0,'No',#01/01/2020#,#01/01/1900#,1)",
                "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,shift_id) values (#03/01/2024#,1,'101',#03/05/2024#,#03/04/2024 09:02#,'1',1,'IN/OUT',#03/04/2024 09:02#,'Fp','D','A',0,1,1)")
        ' As On Duty Entry's Save recalculates the employee's day.
        Using m As New BCLCommonMaster(cs, "ATTENDANCE_PROCESS_BYID", "ACCESS", 1)
            Assert.True(m.DML_Punch("1", #3/4/2024#, #3/4/2024#, "ACCESS"))
        End Using
        Assert.Equal(1, Query(cs, "select * from finalday_attendance where emp_id=1 and att_month=#03/04/2024#").Rows.Count)
    End Sub

    <Fact>
    Public Sub ShiftBreaks_OfANewShift_CountByName()
        Dim cs As String = NewDatabase()
        ' frmShift_Master's break list of a shift without breaks, and its check for a duplicate name.
        Using m As New BCLCommonMaster(cs, "SHIFTBREAK", "ACCESS", 1)
            Dim breaks As DataTable = m.GetMasterById(99, CDate("01/01/1900"), "ACCESS", 0).Tables("Master_info")
            breaks.Rows.Add(1, 99, "BRK-1")
            Assert.Equal(1, CInt(breaks.Compute("count(name)", "name='BRK-1'")))
        End Using
    End Sub
End Class
