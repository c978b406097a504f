' Loads the master lists (company, branch, department, designation, grade, shift group, shift)
' into checkbox grids, loads the employee list into dgv_EmpList, and ticks the rows that belong to
' the current report group. Fill_AllGrid fills the master tables and grids, and Fill_GridEmployee
' fetches the employees and builds dgv_EmpList. SetGrid reads the group's employees from
' GetReportGroupEmployee, filters Dt_EmpList down to them, and ticks each master row whose id any
' of those employees uses. SetGrid depends on both fill methods having run first, because it reads
' Dt_EmpList and the already bound grids. Each load also keeps a Dt_Search copy of its table.
Imports System.Text

Partial Public Class frmReportGroupApplied
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every ticked master row is one whose id appears on some employee in the group, so the master
    ''' ticks are derived from the employee list.
    ''' </summary>
    Private Sub SetGrid()
        Try
            Dim dtReportGroupList As New DataTable
            Dim dtEmpTempList As DataTable
            Dim dtDeptTempList As DataTable
            Dim dtDesigTempList As DataTable
            Dim dtCompTempList As DataTable
            Dim dtShiftGrpTempList As DataTable
            Dim dtShiftTempList As DataTable
            Dim dtGradeTempList As DataTable
            Dim dtCategoryTempList As DataTable
            Dim i As Integer
            Dim drEmpList() As DataRow
            Dim intEmpId As Integer

            ' Only the first column of each returned row is read, and it is treated as an employee
            ' id.
            dtReportGroupList = GetReportGroupEmployee()

            ' The filter is applied to a copy, so the RowFilter set below leaves Dt_EmpList's own
            ' default view unchanged.
            dtEmpTempList = Dt_EmpList.Copy
            Dim strEmpId As New StringBuilder
            For i = 0 To dtReportGroupList.Rows.Count - 1
                strEmpId.Append(dtReportGroupList.Rows(i).Item(0).ToString & ",")
            Next
            ' An empty group would otherwise give "employee_id in ()", so a single 0 is used to
            ' keep the expression well formed.
            If strEmpId.Length = 0 Then strEmpId.Append(0 & ",")
            ' Mid drops the trailing comma. For example, group ids 12 and 15 build "12,15,", which
            ' gives the filter "employee_id in (12,15)".
            dtEmpTempList.DefaultView.RowFilter = "employee_id in (" & Mid(strEmpId.ToString, 1, strEmpId.Length - 1) & ")"
            ' ToTable keeps only the rows that pass the filter. The calls below then work on a
            ' table that holds just the group's employees.
            dtEmpTempList = dtEmpTempList.DefaultView.ToTable

            ' ToTable(True, column) returns one column of distinct values, so Item(0) in the
            ' matching loops below is that id.
            dtDeptTempList = dtEmpTempList.DefaultView.ToTable(True, "department_id")
            dtDesigTempList = dtEmpTempList.DefaultView.ToTable(True, "designation_id")
            dtCompTempList = dtEmpTempList.DefaultView.ToTable(True, "comp_id")
            dtShiftGrpTempList = dtEmpTempList.DefaultView.ToTable(True, "shift_groupid")
            dtShiftTempList = dtEmpTempList.DefaultView.ToTable(True, "shift_id")
            dtGradeTempList = dtEmpTempList.DefaultView.ToTable(True, "grade_id")
            dtCategoryTempList = dtEmpTempList.DefaultView.ToTable(True, "category_id")

            ' All ticks are cleared first, so rows ticked for an earlier group do not stay
            ' checked.
            For intRow = 0 To dgv_Department.Rows.Count - 1
                dgv_Department.Item("chk", intRow).Value = 0
            Next intRow

            For intRow = 0 To dgv_Designation.Rows.Count - 1
                dgv_Designation.Item("chk", intRow).Value = 0
            Next intRow

            For intRow = 0 To dgv_Grade.Rows.Count - 1
                dgv_Grade.Item("chk", intRow).Value = 0
            Next intRow

            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                dgv_ShiftGroup.Item("chk", intRow).Value = 0
            Next intRow

            For intRow = 0 To dgv_Shift.Rows.Count - 1
                dgv_Shift.Item("chk", intRow).Value = 0
            Next intRow

            For intRow = 0 To dgv_Company.Rows.Count - 1
                dgv_Company.Item("chk", intRow).Value = 0
            Next intRow

            ' Each grid row's hidden "id" is compared with every distinct department id. A match
            ' sets chk to 1, and there is no early exit, so the cost grows with grid rows times
            ' distinct ids.
            For intRow = 0 To dgv_Department.Rows.Count - 1
                For i = 0 To dtDeptTempList.Rows.Count - 1
                    If dgv_Department.Item("id", intRow).Value = dtDeptTempList.Rows(i).Item(0) Then
                        dgv_Department.Item("chk", intRow).Value = 1
                    End If
                Next i
            Next intRow

            For intRow = 0 To dgv_Designation.Rows.Count - 1
                For i = 0 To dtDesigTempList.Rows.Count - 1
                    If dgv_Designation.Item("id", intRow).Value = dtDesigTempList.Rows(i).Item(0) Then
                        dgv_Designation.Item("chk", intRow).Value = 1
                    End If
                Next i
            Next intRow

            For intRow = 0 To dgv_Grade.Rows.Count - 1
                For i = 0 To dtGradeTempList.Rows.Count - 1
                    If dgv_Grade.Item("id", intRow).Value = dtGradeTempList.Rows(i).Item(0) Then
                        dgv_Grade.Item("chk", intRow).Value = 1
                    End If
                Next i
            Next intRow

            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                For i = 0 To dtShiftGrpTempList.Rows.Count - 1
                    If dgv_ShiftGroup.Item("id", intRow).Value = dtShiftGrpTempList.Rows(i).Item(0) Then
                        dgv_ShiftGroup.Item("chk", intRow).Value = 1
                    End If
                Next i
            Next intRow

            ' Shift rows are matched on their "id" column against the employees' shift_id values.
            ' The grp_id column is not used here.
            For intRow = 0 To dgv_Shift.Rows.Count - 1
                For i = 0 To dtShiftTempList.Rows.Count - 1
                    If dgv_Shift.Item("id", intRow).Value = dtShiftTempList.Rows(i).Item(0) Then
                        dgv_Shift.Item("chk", intRow).Value = 1
                    End If
                Next i
            Next intRow

            For intRow = 0 To dgv_Company.Rows.Count - 1
                For i = 0 To dtCompTempList.Rows.Count - 1
                    If dgv_Company.Item("id", intRow).Value = dtCompTempList.Rows(i).Item(0) Then
                        dgv_Company.Item("chk", intRow).Value = 1
                    End If
                Next i
            Next intRow

            ' The flag is True only while the employee checkboxes are rewritten below. The master
            ' grids above are ticked before it is raised.
            blnLoad = True

            For intRow = 0 To dgv_EmpList.Rows.Count - 1
                dgv_EmpList.Item("chk", intRow).Value = 0
            Next intRow

            For intRow = 0 To dgv_EmpList.Rows.Count - 1

                ' The cell value is converted to Integer, so the Select below compares against a
                ' plain numeric literal.
                intEmpId = dgv_EmpList.Item("employee_id", intRow).Value
                drEmpList = dtEmpTempList.Select("employee_id =" & intEmpId.ToString)

                ' A row is ticked when its employee is among the group's filtered employees. Rows
                ' with no match keep the 0 set just above.
                If drEmpList.Length > 0 Then
                    dgv_EmpList.Item("chk", intRow).Value = 1
                End If

            Next intRow
            blnLoad = False

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each master list is fetched through BCLCommonMaster by a command name, read from the
    ''' "Master_info" table, bound to its grid or list, and copied into a Dt_Search table. Every
    ''' section has its own Try, so a failure in one shows an error and the later sections still
    ''' load.
    ''' </summary>
    Private Sub Fill_AllGrid()
        Try
            'Begin For Company Grid
            Using BCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_COMPANY", strDatabaseType, intGlobalUserID)
                Dt_Company = BCL.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ' Clearing the data source before rebinding drops the old binding, so the checkbox and
            ' text columns are built against the new table.
            dgv_Company.DataSource = Nothing
            dgv_Company.DataSource = Dt_Company
            dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Company.CreateTextBox("company_nm", "Company Name", 100, True, True)
            ' This "id" column is created with width 0, and SetGrid compares it against the
            ' employees' comp_id values.
            dgv_Company.CreateTextBox("id", "id", 0, True, False)

            dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Company.MultiSelect = False
            dgv_Company.AllowUserToResizeRows = False
            dgv_Company.ColumnHeadersHeight = 24
            ' The copy is a separate table from the one bound to the grid, so changes made through
            ' the grid do not reach it.
            Dt_SearchCompany = Dt_Company.Copy()
            'End For Company Grid
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            'Begin For Branch Grid
            Using BCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_BRANCH", strDatabaseType, intGlobalUserID)
                Dt_Branch = BCL.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ' An "All" entry with id 0 is added. The table is then sorted on id and its first
            ' entry is selected.
            Dim drBranch As DataRow = Dt_Branch.NewRow()
            drBranch.Item("id") = 0
            drBranch.Item("name") = "All"
            Dt_Branch.Rows.Add(drBranch)
            SortTable(Dt_Branch, "id")
            ' The selection and items are reset before the new source table is assigned.
            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            ddl_Branch.LoadingType = 1
            ddl_Branch.SourceDataString = New String() {"name", "id"}
            ddl_Branch.SourceDataTable = Dt_Branch
            ' The table always has at least the "All" row added above, so index 0 is selected
            ' here.
            If Dt_Branch.Rows.Count > 0 Then ddl_Branch.SelectedIndex = 0
            'End For Branch Grid
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            'Begin For Department Grid
            Using BCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DEPARTMENT", strDatabaseType, intGlobalUserID)
                Dt_Department = BCL.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            dgv_Department.DataSource = Nothing
            dgv_Department.DataSource = Dt_Department
            dgv_Department.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Department.CreateTextBox("name", "Department", 100, True, True)
            dgv_Department.CreateTextBox("id", "id", 0, True, False)
            dgv_Department.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Department.AllowUserToAddRows = False
            dgv_Department.MultiSelect = False
            dgv_Department.AllowUserToResizeRows = False
            dgv_Department.ColumnHeadersHeight = 24
            Dt_SearchDepartment = Dt_Department.Copy()
            'End For Department Grid
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            'Begin For Designation Grid
            Using BCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DESIGNATION", strDatabaseType, intGlobalUserID)
                Dt_Designation = BCL.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            dgv_Designation.DataSource = Nothing
            dgv_Designation.DataSource = Dt_Designation
            dgv_Designation.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Designation.CreateTextBox("name", "Designation", 100, True, True)
            dgv_Designation.CreateTextBox("id", "id", 0, True, False)

            dgv_Designation.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Designation.AllowUserToAddRows = False
            dgv_Designation.MultiSelect = False
            dgv_Designation.AllowUserToResizeRows = False
            dgv_Designation.ColumnHeadersHeight = 24
            Dt_SearchDesignation = Dt_Designation.Copy()
            'End For Designation Grid
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            'Begin For Grade Grid
            Using BCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_GRADE", strDatabaseType, 1)
                Dt_Grade = BCL.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            dgv_Grade.DataSource = Nothing
            dgv_Grade.DataSource = Dt_Grade
            dgv_Grade.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Grade.CreateTextBox("name", "Grade", 100, True, True)
            dgv_Grade.CreateTextBox("id", "id", 0, True, False)
            dgv_Grade.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Grade.AllowUserToAddRows = False
            dgv_Grade.MultiSelect = False
            dgv_Grade.AllowUserToResizeRows = False
            dgv_Grade.ColumnHeadersHeight = 24
            Dt_SearchGrade = Dt_Grade.Copy()
            'End For Grade Grid
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            'Begin For Shift Group Grid
            Dt_ShiftGroup = New DataTable()
            Using BCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFTGROUP", strDatabaseType, 1)
                Dt_ShiftGroup = BCL.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            dgv_ShiftGroup.DataSource = Nothing
            dgv_ShiftGroup.DataSource = Dt_ShiftGroup
            dgv_ShiftGroup.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_ShiftGroup.CreateTextBox("name", "Shift Group", 100, True, True)
            dgv_ShiftGroup.CreateTextBox("id", "id", 0, True, False)
            dgv_ShiftGroup.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_ShiftGroup.AllowUserToAddRows = False
            dgv_ShiftGroup.MultiSelect = False
            dgv_ShiftGroup.AllowUserToResizeRows = False
            dgv_ShiftGroup.ColumnHeadersHeight = 24
            Dt_SearchShiftGroup = Dt_ShiftGroup.Copy()
            'End For Shift Group Grid
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            'Begin For Shift Grid
            Dt_ShiftMst = New DataTable()
            Using BCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFT", strDatabaseType, 1)
                Dt_ShiftMst = BCL.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            dgv_Shift.DataSource = Nothing
            ' The shift grid shows names, times and group, and keeps id and grp_id as width-0
            ' columns.
            dgv_Shift.DataSource = Dt_ShiftMst
            dgv_Shift.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Shift.CreateTextBox("shift_name", "Shift Name", 100, True, True)
            dgv_Shift.CreateTextBox("shift_start", "In Time", 70, True, True)
            dgv_Shift.CreateTextBox("shift_end", "out Time", 70, True, True)
            dgv_Shift.CreateTextBox("shift_group", "Shift Group", 100, True, True)
            dgv_Shift.CreateTextBox("id", "id", 0, True, False)
            dgv_Shift.CreateTextBox("grp_id", "grp_id", 0, True, False)

            dgv_Shift.Columns("shift_group").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Shift.AllowUserToAddRows = False
            dgv_Shift.MultiSelect = False
            dgv_Shift.AllowUserToResizeRows = False
            dgv_Shift.ColumnHeadersHeight = 24
            Dt_SearchShiftMst = Dt_ShiftMst.Copy()
            'End For Shift Grid
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the selected branch id, loads the employee list, keeps only employees in the listed
    ''' branches, and builds the employee grid with its checkbox column first.
    ''' </summary>
    Private Sub Fill_GridEmployee()
        Try
            ' The branch is found by its displayed name inside a quoted filter expression. Any
            ' single quote in the name is doubled so the expression stays valid.
            ' No match gives branch id 0.
            Dim dr() As DataRow = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If dr.Length > 0 Then
                intBranchID = dr(0).Item("id")
            Else
                intBranchID = 0
            End If
            ' Dt_EmpList is replaced on every call. SetGrid later filters a copy of this table.
            Using BCL As New BCLWorkforce.BCLCommonMaster(G_ConString, "REP_EMP_LIST", strDatabaseType, intGlobalUserID)
                Dt_EmpList = BCL.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ' The filter uses every non-zero branch id in Dt_Branch, not just the selected one.
            ' For example, branch rows 0 ("All"), 3 and 5 give "3,5," and then the filter
            ' "branch_id in (3,5)".
            strBranchID = New StringBuilder
            For intRow = 0 To Dt_Branch.Rows.Count - 1
                intRec = IIf(IsDBNull(Dt_Branch.Rows(intRow).Item("id").ToString), 0, Dt_Branch.Rows(intRow).Item("id").ToString)
                ' This skips the "All" row, whose id is 0.
                If intRec <> 0 Then
                    strBranchID.Append(Dt_Branch.Rows(intRow).Item("id").ToString & ",")
                End If
            Next intRow
            ' If no branch ids were collected, 0 is used so that "in ()" is never produced.
            If strBranchID.Length = 0 Then strBranchID.Append(0 & ",")
            Dt_EmpList.DefaultView.RowFilter = "branch_id in (" & Mid(strBranchID.ToString, 1, strBranchID.Length - 1) & ") "
            ' The filtered rows become the new Dt_EmpList, which is bound to the grid below.
            Dt_EmpList = Dt_EmpList.DefaultView.ToTable
            dgv_EmpList.DataSource = Nothing
            ' The result set must contain a "chk" column. It is moved to position 0 before binding
            ' so the checkbox comes first in the grid.
            Dt_EmpList.Columns("chk").SetOrdinal(0)
            dgv_EmpList.DataSource = Dt_EmpList
            ' Date columns in the grid use day/month/year format.
            dgv_EmpList.GridDateFormat = "dd/MM/yyyy"
            dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 80, True, True)
            dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Father Name", "Father Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Birth Date", "Birth Date", 80, True, True)
            dgv_EmpList.CreateTextBox("Joining Date", "Joining Date", 95, True, True)
            dgv_EmpList.CreateTextBox("Employment Type", "Employment Type", 120, True, False)
            ' employee_id is the key that SetGrid reads from each row to decide whether to tick
            ' it.
            dgv_EmpList.CreateTextBox("employee_id", "employee_id", 0, True, False)
            dgv_EmpList.CreateTextBox("branch_id", "branch_id", 0, True, False)
            dgv_EmpList.CreateTextBox("department_id", "department_id", 0, True, False)
            dgv_EmpList.CreateTextBox("Left Date", "Left Date", 0, True, False)
            dgv_EmpList.CreateTextBox("comp_id", "comp_id", 0, True, False)
            dgv_EmpList.CreateTextBox("shift_groupid", "shift_groupid", 0, True, False)
            dgv_EmpList.CreateTextBox("shift_id", "shift_id", 0, True, False)
            dgv_EmpList.CreateTextBox("designation_id", "designation_id", 0, True, False)
            dgv_EmpList.CreateTextBox("grade_id", "grade_id", 0, True, False)
            dgv_EmpList.CreateTextBox("category_id", "category_id", 0, True, False)
            dgv_EmpList.CreateTextBox("left_date", "left_date", 0, True, False)
            dgv_EmpList.CreateTextBox("join_date", "join_date", 0, True, False)
            dgv_EmpList.CreateTextBox("row_num", "row_num", 0, True, False)
            dgv_EmpList.CreateTextBox("paygroup_id", "paygroup_id", 0, True, False)
            dgv_EmpList.CreateTextBox("WorkingYear", "WorkingYear", 0, True, False)
            dgv_EmpList.CreateTextBox("PfValidity", "PfValidity", 0, True, False)
            dgv_EmpList.CreateTextBox("EsicValidity", "EsicValidity", 0, True, False)
            dgv_EmpList.MultiSelect = False
            dgv_EmpList.AllowUserToResizeRows = False
            dgv_EmpList.ColumnHeadersHeight = 24
            ' Freezing the checkbox column keeps it visible while the wide grid is scrolled
            ' sideways.
            dgv_EmpList.Columns("chk").Frozen = True
            Dt_SearchEmpList = Dt_EmpList.Copy()
            ' The counters restart from the new row count, with nothing checked.
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
