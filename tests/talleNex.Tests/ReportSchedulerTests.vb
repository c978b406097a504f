Imports System.Drawing
Imports System.Windows.Forms
Imports talleNex

''' <summary>Report Scheduler > Report Scheduler settings, on the Access database.</summary>
Public Class ReportSchedulerTests

    ' Modify, pressed as the list opens, shows the saved setting with its week start day, which
    ' is stored as a number.
    <Fact>
    Public Sub Modify_ShowsTheSavedSettingAndItsWeekStartDay()
        Dim cs As String = NewSession()
        Execute(cs, "insert into Report_Group_Tra (report_groupid,name,shortname,report_id,daily,weekly,monthly,yearly,selectedemp,weekdayno,dtfilter,caller,tag_type) " &
                    "values (1,'Weekly Set','WS',2,1,1,1,1,'ALL',4,'',6,'N')")
        Dim shown As String() = Nothing
        Using form As New Form(), list As New UserControlMain("REPORTCONFIGTRA", "Report Configuration Transaction", "menuRptSchSett")
            form.Controls.Add(list)
            form.Show()
            Watching(Sub(open)
                         If TypeOf open Is frmReportScheduler AndAlso open.Visible AndAlso shown Is Nothing Then
                             shown = {"txtName", "ddlWeekDay"}.Select(Function(n) Find(Of Control)(open, n).Text).ToArray()
                             open.Close()
                         End If
                     End Sub,
                     AddressOf Find(Of Button)(list, "btn_Modify").PerformClick)
        End Using
        ' The scheduler form, left undisposed as its caller leaves it, is finalized now: libgdiplus's
        ' fonts freed on the finalizer thread while a later test made fonts ended the runner at times.
        GC.Collect() : GC.WaitForPendingFinalizers()
        Assert.Equal({"Weekly Set", "Wednesday"}, shown)
    End Sub

    ' Report Scheduler > Scheduler, Modify: a time added and deleted again before Save leaves the
    ' saved time, and the update succeeds.
    <Fact>
    Public Sub Scheduler_Modify_TimeAddedAndDeletedBeforeSave_Updates()
        Dim cs As String = NewSession()
        Execute(cs, "insert into scheduler_master (sno,id,short_name,name,type,time_) values (1,1,'DM','Daily Mail','Report',#2024-03-04 09:00:00#)")
        Dim chosen As New DataTable
        chosen.Columns.Add("name") : chosen.Columns.Add("short_name") : chosen.Columns.Add("type")
        chosen.Rows.Add("Daily Mail", "DM", "Report")
        Dim seen As New List(Of String)
        Using form As New frmSchdeuler("MODIFY", "Scheduler Master Creation", 1, chosen, "", "ACCESS")
            form.Show()
            Dim grid As DataGridView = Find(Of DataGridView)(form, "dgvSchedulerDetail")
            Find(Of DateTimePicker)(form, "dtTime").Value = #3/4/2024 6:30:00 PM#
            Find(Of Button)(form, "btnAdd").PerformClick()
            grid.CurrentCell = grid.Item("time_", 1)
            Answering("MessageBoxForm", Sub(box) seen.Add(AnswerMessage(box)),
                      Sub()
                          Find(Of Button)(form, "btnDelete").PerformClick()
                          Find(Of Button)(form, "btn_Save").PerformClick()
                      End Sub)
        End Using
        Assert.Equal({ConfirmationMessage(MessageBoxMessage.Delete), ConfirmationMessage(MessageBoxMessage.Update), ResultMessage(MessageBoxMessage.Update)}, seen.ToArray())
        Assert.Equal({"09:00"}, Query(cs, "select time_ from scheduler_master").Rows.Cast(Of DataRow).Select(Function(r) CDate(r(0)).ToString("HH:mm")).ToArray())
    End Sub

    ' Saving a report group again from a later apply-from date rebuilds its periods from that month
    ' on, and keeps the earlier months of the year.
    <Fact>
    Public Sub ReportGroup_SavedFromALaterMonth_KeepsTheEarlierPeriods()
        Dim cs As String = NewSession()
        Execute(cs, "insert into ReportGroupMain (id,name,shortname,reportconfig_id,empconfig_id,withdate,tag_type) values (1,'Managers','MG',1,5,#01/01/2024#,'N')",
                "insert into ReportGroupEmpRelation (sno,id,name,shortname,emp_id) values (1,5,'Managers','MG',1)",
                "insert into Report_Group_Tra (report_groupid,name,shortname,report_id,daily,weekly,monthly,yearly,weekdayno) values (1,'Managers','MG',2,1,1,1,1,2)")
        Using group As New BCLWorkforce.BCLCommonMaster(cs, "", "ACCESS", 1)
            group.Execute_StoredProcedure(1, #1/1/2024#, "", "ACCESS")
            group.Execute_StoredProcedure(1, #6/1/2024#, "", "ACCESS")
        End Using
        Dim months As DataTable = Query(cs, "select fromdate from ReportGroupEmpTra where tag='monthly' order by fromdate")
        Assert.Equal(Enumerable.Range(1, 12).ToArray(), months.Rows.Cast(Of DataRow).Select(Function(r) CDate(r(0)).Month).ToArray())
        Assert.Equal(1, Query(cs, "select count(*) from ReportGroupEmpTra where tag='yearly'").Rows(0)(0))
    End Sub

    ' Report Scheduler > Employee Configuration (frmReportGroupApplied): a new group keeps the ticked
    ' employees of the ticked departments, those that a search hides from the list too.
    <Fact>
    Public Sub EmployeeGroup_KeepsTheTickedDepartmentsEmployees_ThoseHiddenByASearchToo()
        Dim cs As String = NewSession()
        Execute(cs, "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (50,'Stores','DEPARTMENT','','')")
        For Each emp As Integer() In {New Integer() {1, 1}, New Integer() {2, 1}, New Integer() {3, 50}}
            Execute(cs, "insert into employees (employee_id,employee_code,employee_fname,comp_id,branch_id,department_id,designation_id,grade_id,category_id,card_no,shift_id,shift_groupid,join_date,left_date) values (" & emp(0) & ",'E" & emp(0) & "','Emp" & emp(0) & "',1,1," & emp(1) & ",2,3,1,'10" & emp(0) & "',1,25,#2020-01-01#,#1900-01-01#)")
        Next
        Using group As New frmReportGroupApplied("NEW", 0, Nothing, "ACCESS")
            group.Show()
            Dim departments As DataGridView = Find(Of DataGridView)(group, "dgv_Department")
            Dim stores As DataGridViewRow = departments.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("id").Value) = 50)
            departments.CurrentCell = stores.Cells("chk")
            stores.Cells("chk").Value = 0
            Dim employees As DataGridView = Find(Of DataGridView)(group, "dgv_EmpList")
            employees.CurrentCell = employees.Rows(0).Cells("Employee Code")
            Find(Of Control)(group, "txt_Search").Text = "E2"
            Find(Of Control)(group, "txtName").Text = "Stores out"
            Find(Of Control)(group, "txtShortName").Text = "SO"
            Answering("MessageBoxForm", Sub(box) AnswerMessage(box), AddressOf Find(Of Button)(group, "btn_Save").PerformClick)
        End Using
        Assert.Equal({1, 2}, Query(cs, "select emp_id from ReportGroupEmpRelation order by emp_id").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToArray())
    End Sub

    ' Typing in the department search box after a cell of the employee list was entered searches the
    ' departments on their own grid's column, not the employee list's, with no error.
    <Fact>
    Public Sub DepartmentSearch_AfterEnteringTheEmployeeList_SearchesTheDepartmentColumn()
        Dim cs As String = NewSession()
        Execute(cs, "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (50,'Stores','DEPARTMENT','','')",
                "insert into employees (employee_id,employee_code,employee_fname,comp_id,branch_id,department_id,designation_id,grade_id,category_id,card_no,shift_id,shift_groupid,join_date,left_date) values (1,'E1','Emp1',1,1,50,2,3,1,'101',1,25,#2020-01-01#,#1900-01-01#)")
        Dim messages As New List(Of String)
        Dim shown As String() = Nothing
        Using group As New frmReportGroupApplied("NEW", 0, Nothing, "ACCESS")
            group.Show()
            Dim departments As DataGridView = Find(Of DataGridView)(group, "dgv_Department")
            departments.CurrentCell = departments.Rows(0).Cells("name")
            Dim employees As DataGridView = Find(Of DataGridView)(group, "dgv_EmpList")
            employees.CurrentCell = employees.Rows(0).Cells("Employee Code")
            Answering("MessageBoxForm", Sub(box) messages.Add(AnswerMessage(box)), Sub() Find(Of Control)(group, "txt_SearchDept").Text = "Sto")
            shown = departments.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("name").Value)).ToArray()
        End Using
        Assert.Empty(messages)
        Assert.Equal({"Stores"}, shown)
    End Sub
End Class
