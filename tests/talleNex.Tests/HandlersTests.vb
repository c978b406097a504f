Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports BCLWorkforce
Imports talleNex

''' <summary>
''' The screens' buttons and lists through their own handlers, on a new Access database (the SQLite
''' stand-in) as frmDdConfig makes it: each form is opened, set as a user sets it and its button
''' clicked; the report viewer that a Generate button opens is read and closed, and message boxes
''' are noted and answered.
''' </summary>
Public Class HandlersTests
    ''' <summary>A branch, department, designation and employee group, and employees 1 to 3.</summary>
    Private Shared Sub NewDatabase()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "tn_handlers_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        G_ConString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path.Combine(dir, "att.mdb") & ";Jet OLEDB:Engine Type=5;"
        intGlobalUserID = 1
        ' As TimeMain1 reads them from start_up.ini for an Access database.
        blnAccess = True
        strDbtype = "ACCESS"
        ' The colours that TimeMain1 sets at the start.
        gBodyColor = Color.FromName("Control") : gHeadColor = Color.Green : gGridColor = Color.FromArgb(240, 240, 128)
        gHeadColorRepCaller = Color.Green : gBodyColorRepCaller = Color.LightGreen : gTimeMainText = Color.Black
        Call New ADOX.Catalog().Create(G_ConString)
        CreatetableAccess()
        Dim sql As New List(Of String) From {
            "insert into branch_master (id,name) values (91,'Pune')",
            "insert into emp_common_master (id,name,tag_type) values (91,'Stores','department')",
            "insert into emp_common_master (id,name,tag_type) values (92,'Accounts','department')",
            "insert into emp_common_master (id,name,tag_type) values (93,'Clerk','designation')",
            "insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,att_start_date) values (91,'Staff',#2024-01-01#,1,1,1,'rule',#2024-01-01#)"}
        For Each emp As Object() In {New Object() {1, "Asha", 91}, New Object() {2, "Ravi", 91}, New Object() {3, "Meera", 92}}
            sql.Add("insert into employees (employee_id,employee_code,employee_fname,employee_lname,comp_id,branch_id,department_id,designation_id,category_id,card_no,shift_id,paygroup_id,join_date,left_date,birth_date) values (" &
                    emp(0) & ",'E" & emp(0) & "','" & emp(1) & "','K',1,91," & emp(2) & ",93,91,'10" & emp(0) & "',1,1,#2020-01-01#,#1900-01-01#,#1990-01-01#)")
        Next
        Execute(sql.ToArray())
    End Sub

    Private Shared Sub Execute(ByVal ParamArray sql As String())
        Using m As New BCLCommonMaster(G_ConString, "EMPMST", "ACCESS")
            Assert.True(m.Execute_Multiple_Tran(sql, "ACCESS"))
        End Using
    End Sub

    Private Shared Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>What a click left open: the report viewer and the message boxes.</summary>
    Private Class Dialogs
        Public ReadOnly Messages As New List(Of String)
        Public Viewer As frmReportsViewer
        Public Rows As DataTable

        Public Function Field(ByVal name As String) As Object
            Return GetType(frmReportsViewer).GetField(name, Hidden).GetValue(Viewer)
        End Function
    End Class

    ''' <summary>
    ''' Runs the action with a timer that notes and answers each message box (Yes to a question)
    ''' and keeps the report viewer it opens, with the rows of its first grid, before closing it.
    ''' </summary>
    Private Shared Function Answering(ByVal action As Action) As Dialogs
        Dim seen As New Dialogs
        Watching(Sub(open)
                     If open.GetType().Name = "MessageBoxForm" Then
                         seen.Messages.Add(AnswerMessage(open))
                     ElseIf TypeOf open Is frmReportsViewer AndAlso seen.Viewer Is Nothing AndAlso CType(GetType(frmReportsViewer).GetField("df", Hidden).GetValue(open), Form).IsDisposed Then
                         ' Its Load has ended: the progress box it shows meanwhile is gone.
                         seen.Viewer = CType(open, frmReportsViewer)
                         Dim grid As DataGridView = AllControls(open).OfType(Of DataGridView)().FirstOrDefault()
                         If grid IsNot Nothing Then seen.Rows = TryCast(grid.DataSource, DataTable)
                         open.Close()
                     End If
                 End Sub,
                 action)
        Return seen
    End Function

    ' frmLeaveReportCaller's Generate: the Leave Detail of the month for the employees left ticked.
    <Fact>
    Public Sub LeaveReportShowsTheLeavesOfTheTickedEmployeesInTheMonth()
        NewDatabase()
        Execute("insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,leave_status,taken,is_approved,reason) values (1,1,20,#2024-03-05#,#2024-03-06#,'Full Day',2,'A','Wedding')",
                "insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,leave_status,taken,is_approved,reason) values (2,2,22,#2024-03-12#,#2024-03-12#,'Full Day',1,'A','Fever')",
                "insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,leave_status,taken,is_approved,reason) values (3,1,22,#2024-04-02#,#2024-04-02#,'Full Day',1,'A','Cold')")
        Using form As New frmLeaveReportCaller("LEAVE", "Employee Leave Report", 8, "ACCESS")
            Dim seen As Dialogs = Answering(
                Sub()
                    form.Show()
                    Find(Of ComboBox)(form, "ddl_FilterBy").Text = "Month Wise"
                    Find(Of DateTimePicker)(form, "dtp_From").Value = #3/15/2024#
                    Find(Of RadioButton)(form, "RadioButton2").Checked = True
                    Dim employees As DataGridView = Find(Of DataGridView)(form, "dgv_EmpList")
                    employees.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("employee_id").Value) = 2).Cells("chk").Value = 0
                    Find(Of Button)(form, "btn_Generate").PerformClick()
                End Sub)
            Assert.True(seen.Messages.Count = 0, String.Join(vbLf, seen.Messages))
            Assert.Equal(8, seen.Field("intCaller"))
            Assert.Equal("DETAIL", seen.Field("Condition2"))
            Assert.Equal(#3/1/2024#, seen.Field("dtpFrom"))
            Assert.Equal({"1|20|Wedding"}, seen.Rows.Rows.Cast(Of DataRow)().Select(Function(r) r("employee_id") & "|" & r("leave_id") & "|" & r("reason")).ToArray())
        End Using
    End Sub

    ' UserControlMain's employee list: the status combo filters the rows, typing in the list searches
    ' the column of the current cell, and Clear empties the search.
    <Fact>
    Public Sub EmployeeListFiltersByStatusAndSearchesTheCurrentColumn()
        NewDatabase()
        Execute("update employees set left_date=#2024-02-01# where employee_id=3")
        Using form As New Form(), list As New UserControlMain("EMPMST", "Employee Information")
            form.Controls.Add(list)
            Dim seen As Dialogs = Answering(
                Sub()
                    form.Show()
                    Dim grid As DataGridView = Find(Of DataGridView)(list, "DgvMain")
                    Dim Names = Function() String.Join(",", grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Employee Name").Value).Trim()))
                    Dim status As ComboBox = Find(Of ComboBox)(list, "ddl_EmpStatus")
                    Assert.Equal("Asha K,Ravi K", Names())
                    status.SelectedIndex = status.FindStringExact("Left")
                    Assert.Equal("Meera K", Names())
                    status.SelectedIndex = status.FindStringExact("All")
                    grid.CurrentCell = grid.Rows(0).Cells("Employee Name")
                    GetType(Control).GetMethod("OnKeyPress", Hidden).Invoke(grid, {New KeyPressEventArgs("r"c)})
                    Assert.Equal("Ravi K", Names())
                    Find(Of Button)(list, "btn_Clear").PerformClick()
                    Assert.Equal("Asha K,Ravi K,Meera K", Names())
                End Sub)
            Assert.True(seen.Messages.Count = 0, String.Join(vbLf, seen.Messages))
        End Using
    End Sub

    ' frm_ReportCallerPf's Generate: the PF report of the month, by department, for the employees
    ' left ticked. The PF data itself is SQL Server's: on Access the viewer finds none.
    <Fact>
    Public Sub PfReportAsksForTheChosenReportOfTheMonthForTheTickedEmployees()
        NewDatabase()
        ' A grade and a shift group, which the screen's employee filter asks of each employee.
        Execute("update employees set grade_id=3,shift_groupid=25")
        Using form As New frm_ReportCallerPf("PF", "EPF Report", 0, "ACCESS")
            Dim seen As Dialogs = Answering(
                Sub()
                    form.Show()
                    Find(Of RadioButton)(form, "rbtnPFReport").Checked = True
                    Find(Of ComboBox)(form, "ddl_GroupBy").Text = "Group by Department"
                    Find(Of DateTimePicker)(form, "dtp_From").Value = #3/15/2024#
                    Dim employees As DataGridView = Find(Of DataGridView)(form, "dgv_EmpList")
                    employees.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("employee_id").Value) = 2).Cells("chk").Value = 0
                    Find(Of Button)(form, "btn_Generate").PerformClick()
                End Sub)
            Assert.Equal(29, seen.Field("intCaller"))
            Assert.Equal({"C", "PF"}, {seen.Field("Condition1"), seen.Field("Condition2")})
            Assert.Equal({#3/1/2024#, #3/31/2024#}, {seen.Field("dtpFrom"), seen.Field("dtpTo")})
            Dim chosen As New DataSet()
            chosen.ReadXml(New StringReader(CStr(seen.Field("strEmpID"))))
            Assert.Equal({"1", "3"}, chosen.Tables("Emp").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("employee_id"))).ToArray())
        End Using
    End Sub

    ' frm_ReportCallerPf's employee list on Access: a department unticked takes its employees out.
    <Fact>
    Public Sub PfEmployeeListLeavesOutAnUntickedDepartment()
        NewDatabase()
        Execute("update employees set grade_id=3,shift_groupid=25")
        Using form As New frm_ReportCallerPf("PF", "EPF Report", 0, "ACCESS")
            Dim seen As Dialogs = Answering(
                Sub()
                    form.Show()
                    Find(Of CheckBox)(form, "chk_AllTabs").Checked = True
                    Dim departments As DataGridView = Find(Of DataGridView)(form, "dgv_Department")
                    departments.CurrentCell = departments.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("id").Value) = 92).Cells("chk")
                    departments.CurrentCell.Value = 0
                End Sub)
            Assert.True(seen.Messages.Count = 0, String.Join(vbLf, seen.Messages))
            Dim employees As DataGridView = Find(Of DataGridView)(form, "dgv_EmpList")
            Assert.Equal({1, 2}, employees.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells("employee_id").Value)).ToArray())
        End Using
    End Sub

    ' Monthly Salary Report's employee search on a list with rows and no current cell searches the
    ' column entered last.
    <Fact>
    Public Sub SalaryReportSearchesAListWithNoCurrentCell()
        NewDatabase()
        Execute("update employees set grade_id=3,shift_groupid=25")
        strProdSerial = "Trial"
        Using form As New frm_SalaryReportCaller("SALARY", "Monthly Salary Report", 0, "ACCESS")
            Dim seen As Dialogs = Answering(
                Sub()
                    form.Show()
                    Dim employees As DataGridView = Find(Of DataGridView)(form, "dgv_EmpList")
                    employees.CurrentCell = employees.Rows(0).Cells("Employee Code")
                    employees.CurrentCell = Nothing
                    Find(Of TextBox)(form, "txt_Search").Text = "E2"
                    Assert.Equal({"E2"}, employees.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Employee Code").Value)).ToArray())
                End Sub)
            Assert.True(seen.Messages.Count = 0, String.Join(vbLf, seen.Messages))
        End Using
    End Sub

    ' Ex-Gratia's search: an amount edited in the rows of a search is still there when the search
    ' is cleared, so the save takes it.
    <Fact>
    Public Sub ExGratiaSearchKeepsTheAmountEditedInTheFoundRows()
        Dim amounts As New DataTable()
        amounts.Columns.Add("Employee Code", GetType(String))
        amounts.Columns.Add("alw_amount", GetType(Decimal))
        amounts.Rows.Add("E1", 100D)
        amounts.Rows.Add("E2", 200D)
        Using exGratia As New frmExGratiaProcess("MODIFY", #3/1/2024#, New System.Text.StringBuilder(), 0, "GRATIA_PROCESS", "SQL"),
              host As New Form(), grid As New DataGridView() With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False}, search As New TextBox()
            host.Controls.Add(grid)
            host.Show()
            grid.DataSource = amounts
            search.Text = "E2"
            exGratia.Search_TextChanged(amounts, grid, "Employee Code", search, amounts)
            grid.CurrentCell = grid.Item("alw_amount", 0)
            grid.CurrentCell.Value = 500D
            search.Text = ""
            exGratia.Search_TextChanged(amounts, grid, "Employee Code", search, amounts)
            Assert.Equal({100D, 500D}, grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CDec(r.Cells("alw_amount").Value)).ToArray())
        End Using
    End Sub

    ' frm_EmpTransferReport's master lists: typing in the department search box searches the column
    ' of the department grid's current cell, though a cell of another list was entered last.
    <Fact>
    Public Sub TransferReportSearchesEachListOnItsOwnColumn()
        NewDatabase()
        Using form As New frm_EmpTransferReport("EMPTRANSFER", "Employee Transfer Detail's", "ACCESS")
            Dim seen As Dialogs = Answering(
                Sub()
                    form.Show()
                    Find(Of CheckBox)(form, "chk_AllTabs").Checked = True
                    Dim departments As DataGridView = Find(Of DataGridView)(form, "dgv_Department")
                    departments.CurrentCell = departments.Rows(0).Cells("name")
                    Dim designations As DataGridView = Find(Of DataGridView)(form, "dgv_Designation")
                    designations.CurrentCell = designations.Rows(0).Cells("chk")
                    Find(Of TextBox)(form, "txt_SearchDept").Text = "Acc"
                    Assert.Equal({"Accounts"}, departments.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("name").Value).Trim()).ToArray())
                End Sub)
            Assert.True(seen.Messages.Count = 0, String.Join(vbLf, seen.Messages))
        End Using
    End Sub

    ' frm_logReport (the Log Report): a click on the form's background after its load keeps the
    ' user-wise log's choice of the transaction log. (The log's dates are SQL Server's: on Access
    ' the load says it finds none, and the message is answered.)
    <Fact>
    Public Sub LogReportKeepsItsChoiceWhenTheFormIsClicked()
        NewDatabase()
        Using form As New frm_logReport("LOG REPORT", "Log Report (Master/Transaction)", 25, "ACCESS")
            Answering(Sub()
                          form.Show()
                          Find(Of RadioButton)(form, "rdTransactionLog_UWL").Checked = True
                          GetType(Control).GetMethod("OnClick", Hidden).Invoke(form, {EventArgs.Empty})
                      End Sub)
            Assert.True(Find(Of RadioButton)(form, "rdTransactionLog_UWL").Checked)
        End Using
    End Sub

    ' frm_EsicReportCaller on Access: the employee list is filtered on the month without the ESIC
    ' validity condition, whose column only the SQL Server list has.
    <Fact>
    Public Sub EsicReportListsTheEmployeesWhoHadNotLeftByTheMonth()
        NewDatabase()
        Execute("update employees set grade_id=3,shift_groupid=25", "update employees set left_date=#2024-02-01# where employee_id=3")
        Using form As New frm_EsicReportCaller("ESIC", "ESIC Report", 0, "ACCESS")
            Dim seen As Dialogs = Answering(
                Sub()
                    form.Show()
                    Find(Of DateTimePicker)(form, "dtp_From").Value = #3/15/2024#
                End Sub)
            Assert.True(seen.Messages.Count = 0, String.Join(vbLf, seen.Messages))
            Assert.Equal("No of Employees :  2", Find(Of Label)(form, "lblNoOfEmp").Text)
        End Using
    End Sub

    ' ucHomePayroll's salary tiles: with no payslip template saved the payslip takes the default
    ' one and says so, and with no allowance no report opens.
    <Fact>
    Public Sub HomeSalaryTilesTakeTheDefaultPayslipAndNeedAnAllowance()
        NewDatabase()
        G_AplPath = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Using home As New ucHomePayroll
            GetType(ucHomePayroll).GetField("strDbtype", Hidden).SetValue(home, "ACCESS")
            Dim tile = Sub(name As String) GetType(ucHomePayroll).GetMethod(name, Hidden).Invoke(home, {home, EventArgs.Empty})
            Assert.Contains("Default salary template will be shown, You can change this from Salary Report menu", Answering(Sub() tile("PnlPaySlipRep_DoubleClick")).Messages)
            Assert.Equal("Template1", GetType(ucHomePayroll).GetField("Parameter5", Hidden).GetValue(home))
            Execute("delete from allowance_master")
            Assert.Equal({"Please Select Allowance Type..."}, Answering(Sub() tile("PnlSalSummaryRep_DoubleClick")).Messages)
        End Using
    End Sub
End Class
