Imports BCLWorkforce

''' <summary>
''' Reports whose Access helpers select a field that their staged tables must carry, run as
''' frmReportsViewer runs them: the chosen employees staged, then BCLDevice.GetReport_DataSet.
''' </summary>
Public Class ReportSlipsTests

    <Fact>
    Public Sub OnDutySummary_SumsTheChosenEmployeesOnDutyDaysOfTheMonthByReason()
        Dim cs As String = NewDatabase()
        Dim sql As New List(Of String)
        For Each e As Object() In {New Object() {1, "101"}, New Object() {2, "102"}, New Object() {3, "103"}}
            sql.Add("insert into employees (employee_id,employee_code,employee_fname,employee_lname,comp_id,branch_id,department_id,designation_id,grade_id,category_id,card_no,machine_no,join_date,left_date) values (" & e(0) & ",'" & e(1) & "','Emp" & e(0) & "','Last',1,1,1,2,3,1,'" & e(1) & "','" & e(0) & "',#01/01/2024#,#01/01/1900#)")
        Next
        ' On duty is leave 1006; the leave (20) and employee 3 are left out, and so is 29 February.
        For Each l As Object() In {New Object() {1, 1, 1006, "03/04/2024", "03/05/2024", "Client visit"}, New Object() {2, 1, 1006, "03/11/2024", "03/11/2024", "Audit"},
                                   New Object() {3, 2, 1006, "02/29/2024", "03/01/2024", "Client visit"}, New Object() {4, 1, 20, "03/12/2024", "03/12/2024", "Ill"},
                                   New Object() {5, 3, 1006, "03/06/2024", "03/06/2024", "Training"}}
            sql.Add("insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,leave_status,is_approved,reason) values (" & l(0) & "," & l(1) & "," & l(2) & ",#" & l(3) & "#,#" & l(4) & "#,'Full Day','A','" & l(5) & "')")
        Next
        Execute(cs, sql.ToArray())
        Dim chosen As New DataTable()
        chosen.Columns.Add("employee_id", GetType(String))
        chosen.Rows.Add("1")
        chosen.Rows.Add("2")
        ModGeneral.CraeteStaticBulk_EmpTable(chosen, "ACCESS", "TABLE", "Emp")

        ' frm_ReportCaller's On Duty report (caller 9), OD Summary, for March.
        Dim summary As DataTable
        Using provider As New BCLDevice(cs, 9, "ACCESS")
            summary = provider.GetReport_DataSet(9, strstaticTable, #3/1/2024#, #3/31/2024#, "YEARLYMATRIX", "", "", "", "", "ACCESS").Tables("Emp_Leave")
        End Using
        Assert.Equal({"101|Audit|OD|3|1", "101|Client visit|OD|3|2", "102|Client visit|OD|3|1"},
                     summary.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r("Employee Code"), r("reason"), r("disp_name"), CInt(r("Month")), r("taken"))).OrderBy(Function(s) s).ToArray())
    End Sub

    ' Salary Slip (caller 4) when the database file is gone (moved, or its share off line): the
    ' error is shown and the report gets the empty result, not a second error from dropping a
    ' scratch table that was never made.
    <Fact>
    Public Sub PaySlip_ShowsTheErrorAndReturnsAnEmptyResult_WhenTheDatabaseCannotBeOpened()
        Dim cs As String = NewDatabase()
        Execute(cs, "insert into employees (employee_id,employee_code,employee_fname,comp_id,branch_id,department_id,designation_id,grade_id,category_id,card_no,join_date,left_date) values (1,'101','Emp1',1,1,1,2,3,1,'101',#01/01/2024#,#01/01/1900#)")
        Dim chosen As New DataTable()
        chosen.Columns.Add("employee_id", GetType(String))
        chosen.Rows.Add("1")
        ModGeneral.CraeteStaticBulk_EmpTable(chosen, "ACCESS", "TABLE", "Emp")
        File.Delete(cs.Split(";"c)(1).Replace("Data Source=", "").Replace("\", "/"))
        Dim shown As New List(Of String), slip As DataSet = Nothing
        Using provider As New BCLDevice(cs, 4, "ACCESS")
            Answering("MessageBoxForm", Sub(box) shown.Add(AnswerMessage(box)),
                      Sub() slip = provider.GetReport_DataSet(4, strstaticTable, #3/1/2024#, #3/31/2024#, "", "", "", "", "", "ACCESS"))
        End Using
        Assert.Equal(0, slip.Tables.Count)
        Assert.NotEmpty(shown)
        Assert.All(shown, Sub(text) Assert.StartsWith("Could not find file", text))
    End Sub
End Class
