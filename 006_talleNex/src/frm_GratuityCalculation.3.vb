' Loads nine selection lists (company, branch, department, designation, grade, shift group, shift,
' employee group and pay group) and an employee list into DataTables. Each table is bound to a
' check-box grid, and a detached copy of each is kept for searching. Each search box hands its
' bound table, its grid and its copy to Search_Master_TextChanged. CellEnter handlers record the
' entered column in strFieldNm, which all the grids share, and KeyPress handlers pass typed
' characters on together with the grid's own search box. The shared blnLoad flag is raised while
' grids are rebound, so CellEnter events raised by loading leave strFieldNm and the search labels
' alone.
Imports BCLWorkforce
Imports syBase.modGeneral
Imports syBase.Base.M
Imports syBase.Base
Imports bcl_syApplicationData

Partial Public Class frm_GratuityCalculation
    Inherits Form
#Region "Form Events"
    ''' <summary>
    ''' Fills the nine master grids in a fixed sequence. Each one sits in its own Try, so a failed
    ''' query or a missing column skips only that grid, the others still load, and one message is
    ''' shown per failing grid. Every block follows the same steps: query through BCLCommonMaster,
    ''' take the "Master_info" table, unbind and rebind the grid, add the "chk" and text columns by
    ''' name, then store a copy in the matching Dt_Search field.
    ''' </summary>
    Private Sub FillGrid()
        Try
            ' Raised for the whole load so CellEnter handlers ignore the cell moves caused by
            ' rebinding. Because every inner block catches its own errors, the reset at the end is
            ' still reached when some grids fail.
            blnLoad = True
            Try
                ' Every master is fetched by query name with the same GetMaster argument and the
                ' same result table name. The Using block disposes the accessor as soon as the
                ' table has been read.
                Using DA As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_COMPANY", strDbType, m_Variable.intGlobalUserID)
                    Dt_company = DA.GetMaster(0, strDbType).Tables("Master_info")
                End Using
                ' Unbinding first releases any table attached by an earlier call before the new
                ' one is bound.
                dgv_Company.DataSource = Nothing
                dgv_Company.DataSource = Dt_company
                ' The column names passed here must match those the query returns. If "company_nm"
                ' is absent, Columns("company_nm") returns Nothing, the AutoSizeMode assignment
                ' throws, and this block's Catch reports it.
                dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgv_Company.CreateTextBox("company_nm", "Company Name", 100, True, True)
                dgv_Company.CreateTextBox("id", "id", 0, True, False)
                dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgv_Company.MultiSelect = False
                dgv_Company.AllowUserToResizeRows = False
                dgv_Company.ColumnHeadersHeight = 24
                ' This copy is what the company search filters against. It is refreshed only when
                ' the whole block succeeds, so after a failure it keeps whatever an earlier call
                ' stored.
                Dt_SearchCompany = Dt_company.Copy
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try

            Try
                ' Branch, department and designation follow the company pattern, but show the
                ' "name" column instead of "company_nm".
                Using DA As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_BRANCH", strDbType, m_Variable.intGlobalUserID)
                    dt_Branch = DA.GetMaster(0, strDbType).Tables("Master_info")
                End Using
                dgv_Branch.DataSource = Nothing
                dgv_Branch.DataSource = dt_Branch
                dgv_Branch.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgv_Branch.CreateTextBox("name", "Branch/Location", 100, True, True)
                dgv_Branch.CreateTextBox("id", "id", 0, True, False)
                dgv_Branch.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgv_Branch.MultiSelect = False
                dgv_Branch.AllowUserToResizeRows = False
                dgv_Branch.ColumnHeadersHeight = 24
                Dt_SearchBranch = dt_Branch.Copy
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try

            Try
                Using DA As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_DEPARTMENT", strDbType, m_Variable.intGlobalUserID)
                    dt_department = DA.GetMaster(0, strDbType).Tables("Master_info")
                End Using
                dgv_Department.DataSource = Nothing
                dgv_Department.DataSource = dt_department
                dgv_Department.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgv_Department.CreateTextBox("name", "Department", 100, True, True)
                dgv_Department.CreateTextBox("id", "id", 0, True, False)
                dgv_Department.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                ' From the department grid onward the new-row placeholder is turned off, so no
                ' empty row appears under the bound rows.
                dgv_Department.AllowUserToAddRows = False
                dgv_Department.MultiSelect = False
                dgv_Department.AllowUserToResizeRows = False
                dgv_Department.ColumnHeadersHeight = 24
                Dt_SearchDepartment = dt_department.Copy
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try

            Try
                Using DA As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_DESIGNATION", strDbType, m_Variable.intGlobalUserID)
                    Dt_Designation = DA.GetMaster(0, strDbType).Tables("Master_info")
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
                Dt_SearchDesignation = Dt_Designation.Copy
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try

            'Grade
            Try
                ' The grade, shift group and shift queries pass 1 as the last constructor
                ' argument, where the other lists pass m_Variable.intGlobalUserID.
                Using DA As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_GRADE", strDbType, 1)
                    Dt_Grade = DA.GetMaster(0, strDbType).Tables("Master_info")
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
                Dt_SearchGrade = Dt_Grade.Copy
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try

            'shift group/////////////////////
            Try
                Dt_ShiftGroup = New DataTable
                Using DA As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_SHIFTGROUP", strDbType, 1)
                    Dt_ShiftGroup = DA.GetMaster(0, strDbType).Tables("Master_info")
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
                Dt_SearchShiftGroup = Dt_ShiftGroup.Copy
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try

            'shift/////////////////////
            Try
                Dt_ShiftMst = New DataTable
                Using DA As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_SHIFT", strDbType, 1)
                    Dt_ShiftMst = DA.GetMaster(0, strDbType).Tables("Master_info")
                End Using
                dgv_Shift.DataSource = Nothing
                dgv_Shift.DataSource = Dt_ShiftMst
                ' The shift grid shows name, in time, out time and group. The "shift_group" column
                ' fills the spare width, and "id" and "grp_id" are created with width 0.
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
                Dt_SearchShiftMst = Dt_ShiftMst.Copy
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try

            Try
                Dt_EmpGrp = New DataTable
                ' The employee group and pay group grids are bound without clearing DataSource
                ' first; they otherwise repeat the same column setup and copy.
                Using DA As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_EMPGRP", strDbType, m_Variable.intGlobalUserID)
                    Dt_EmpGrp = DA.GetMaster(0, strDbType).Tables("Master_info")
                End Using
                dgv_EmpGrp.DataSource = Dt_EmpGrp
                dgv_EmpGrp.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgv_EmpGrp.CreateTextBox("name", "Emp Group", 100, True, True)
                dgv_EmpGrp.CreateTextBox("id", "id", 0, True, False)
                dgv_EmpGrp.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgv_EmpGrp.AllowUserToAddRows = False
                dgv_EmpGrp.MultiSelect = False
                dgv_EmpGrp.AllowUserToResizeRows = False
                dgv_EmpGrp.ColumnHeadersHeight = 24
                Dt_SearchEmpGrp = Dt_EmpGrp.Copy
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try

            Try
                Dt_PayGrp = New DataTable
                Using DA As New BCLCommonMaster(m_Variable.G_ConString, "SELECT_PAYGRP", strDbType, m_Variable.intGlobalUserID)
                    Dt_PayGrp = DA.GetMaster(0, strDbType).Tables("Master_info")
                End Using
                dgv_PayGrp.DataSource = Dt_PayGrp
                dgv_PayGrp.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgv_PayGrp.CreateTextBox("name", "Pay Group", 100, True, True)
                dgv_PayGrp.CreateTextBox("id", "id", 0, True, False)
                dgv_PayGrp.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgv_PayGrp.AllowUserToAddRows = False
                dgv_PayGrp.MultiSelect = False
                dgv_PayGrp.AllowUserToResizeRows = False
                dgv_PayGrp.ColumnHeadersHeight = 24
                Dt_SearchPayGrp = Dt_PayGrp.Copy
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try

            ' Reached even when one or more inner blocks failed, because their exceptions never
            ' leave those blocks.
            blnLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Loads every employee through "REP_EMP_LIST" and narrows the rows with a filter on left date
    ''' and working years. The narrowed copy is then bound to dgv_EmpList. Dt_employee keeps every
    ''' returned row, while Dt_EmpList and its search copy Dt_SearchEmpData hold only the filtered
    ''' rows.
    ''' </summary>
    Private Sub FillEmployeeGrid()
        ' Set before the query so CellEnter events raised while dgv_EmpList is rebound are
        ' ignored. It is cleared after the count label and the search copy are in place, or when
        ' loading fails.
        blnLoad = True
        Try
            Using DA As New BCLCommonMaster(m_Variable.G_ConString, "REP_EMP_LIST", strDbType, 0)
                ' This result is read from the first table of the returned set, not from
                ' "Master_info" as the master lists are.
                Dt_employee = DA.GetMaster(0, strDbType).Tables(0)
            End Using

            ' Eligible_Year is concatenated into the filter text; String.Format changes nothing
            ' here because there are no placeholders. Rows are kept when left_date is later than
            ' the 1900 date and WorkingYear is at least Eligible_Year and not 0. For example, with
            ' Eligible_Year = 5 the clause reads "(WorkingYear >= 5)": an employee with 7 years
            ' passes and one with 4 is dropped. With Eligible_Year = 0, the "<> 0" clause still
            ' drops zero-year rows.
            Dt_employee.DefaultView.RowFilter = String.Format("(left_date> '01-01-1900 00:00:00') and (WorkingYear >= " & Eligible_Year & ")  and (WorkingYear <> 0)")
            ' ToTable copies only the rows visible through the filtered view into a new table, so
            ' edits to Dt_EmpList do not reach Dt_employee. The filter itself stays set on
            ' Dt_employee.DefaultView.
            Dt_EmpList = Dt_employee.DefaultView.ToTable()
            dgv_EmpList.DataSource = Nothing
            dgv_EmpList.DataSource = Dt_EmpList
            ' Date values in this grid display as day/month/year.
            dgv_EmpList.GridDateFormat = "dd/MM/yyyy"
            dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
            ' The employee grid's columns are set up by name. Visible ones get a width, while ids,
            ' working years and the raw left and join dates are created with width 0.
            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 100, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 60, True, True)
            dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Father Name", "Father Name", 0, True, False)
            dgv_EmpList.CreateTextBox("Birth Date", "Birth Date", 0, True, False)
            dgv_EmpList.CreateTextBox("Joining Date", "Joining Date", 90, True, True)
            dgv_EmpList.CreateTextBox("Employment Type", "Employment Type", 0, True, False)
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
            dgv_EmpList.CreateTextBox("paygroup_id", "paygroup_id", 0, True, False)
            dgv_EmpList.CreateTextBox("WorkingYear", "WorkingYear", 0, True, False)
            dgv_EmpList.CreateTextBox("left_date", "left_date", 0, True, False)
            dgv_EmpList.CreateTextBox("join_date", "join_date", 0, True, False)
            dgv_EmpList.CreateTextBox("row_num", "row_num", 0, True, False)
            dgv_EmpList.MultiSelect = False
            dgv_EmpList.AllowUserToResizeRows = False
            dgv_EmpList.ColumnHeadersHeight = 24
            dgv_EmpList.Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' Freezing the check-box column keeps it in view while the wide grid is scrolled
            ' sideways.
            dgv_EmpList.Columns("chk").Frozen = True
            ' The count shows the filtered rows only, not every employee the query returned.
            lbl_No_of_Emp.Text = "No. of Employees :" & Dt_EmpList.Rows.Count
            ' The search copy is taken from the filtered table, so searching cannot bring back
            ' rows that the eligibility filter removed.
            Dt_SearchEmpData = Dt_EmpList.Copy
            blnLoad = False
        Catch ex As Exception
            blnLoad = False
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub txt_SearchComp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchComp.TextChanged
        Try
            ' Gets both the table bound to the grid and its detached copy, together with the
            ' company grid's current column.
            Search_Master_TextChanged(Dt_company, dgv_Company, strFieldNm, txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Company_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            ' Binding moves the current cell; without this check a load would overwrite strFieldNm
            ' and the label.
            If blnLoad = True Then Exit Sub
            ' Remembers the entered column; each search box filters on its own grid's current column,
            ' and on strFieldNm only when that grid has none.
            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name
            ' The label uses the header text rather than the column name; entering the Company
            ' Name column shows "Search Company Name".
            Lbl_SearchComp.Text = "Search " & dgv_Company.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Every key typed while the company grid has focus is passed to Data_Grid_KeyPress together
    ''' with the company search box. Each grid is paired with its own box in the same way.
    ''' </summary>
    Private Sub dgv_Company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchComp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The branch search passes dt_Branch and its copy Dt_SearchBranch, with the same shared
    ''' strFieldNm as the other grids.
    ''' </summary>
    Private Sub txt_SearchBranch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchBranch.TextChanged
        Try
            Search_Master_TextChanged(dt_Branch, dgv_Branch, strFieldNm, txt_SearchBranch, Dt_SearchBranch)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the company grid; entering the "name" column sets strFieldNm to "name" and the
    ''' label to "Search Branch/Location".
    ''' </summary>
    Private Sub dgv_Branch_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Branch.Columns(e.ColumnIndex).Name
            Lbl_SearchBranch.Text = "Search " & dgv_Branch.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Pairs the branch grid with txt_SearchBranch, so keys typed here go with the branch search
    ''' box.
    ''' </summary>
    Private Sub dgv_Branch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Branch.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchBranch, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The department search works on dt_department and Dt_SearchDepartment.
    ''' </summary>
    Private Sub txt_SearchDept_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchDept.TextChanged
        Try
            Search_Master_TextChanged(dt_department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Entering the "name" column of this grid shows "Search Department" in the label.
    ''' </summary>
    Private Sub dgv_Department_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Department.Columns(e.ColumnIndex).Name
            Lbl_SearchDept.Text = "Search " & dgv_Department.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keys typed in the department grid go with txt_SearchDept.
    ''' </summary>
    Private Sub dgv_Department_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Department.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchDept, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The designation search works on Dt_Designation and Dt_SearchDesignation.
    ''' </summary>
    Private Sub txt_SearchDesig_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchDesig.TextChanged
        Try
            Search_Master_TextChanged(Dt_Designation, dgv_Designation, strFieldNm, txt_SearchDesig, Dt_SearchDesignation)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Entering the "name" column of this grid shows "Search Designation" in the label.
    ''' </summary>
    Private Sub dgv_Designation_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Designation.Columns(e.ColumnIndex).Name
            Lbl_SearchDesig.Text = "Search " & dgv_Designation.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keys typed in the designation grid go with txt_SearchDesig.
    ''' </summary>
    Private Sub dgv_Designation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Designation.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchDesig, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The shift group search works on Dt_ShiftGroup and Dt_SearchShiftGroup.
    ''' </summary>
    Private Sub txt_SearchShiftGroup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            Search_Master_TextChanged(Dt_ShiftGroup, dgv_ShiftGroup, strFieldNm, txt_SearchShiftGroup, Dt_SearchShiftGroup)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only the column is recorded here; no search label is changed for the shift group grid.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_ShiftGroup.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keys typed in the shift group grid go with txt_SearchShiftGroup.
    ''' </summary>
    Private Sub dgv_ShiftGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_ShiftGroup.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShiftGroup, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
 
    ''' <summary>
    ''' The shift search works on Dt_ShiftMst and Dt_SearchShiftMst, whose columns include times and
    ''' the group name.
    ''' </summary>
    Private Sub txt_SearchShift_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchShift.TextChanged
        Try
            Search_Master_TextChanged(Dt_ShiftMst, dgv_Shift, strFieldNm, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the data column name, not the header. Entering the "In Time" column sets strFieldNm
    ''' to "shift_start", and no label is changed.
    ''' </summary>
    Private Sub dgv_Shift_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Shift.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

End Class
