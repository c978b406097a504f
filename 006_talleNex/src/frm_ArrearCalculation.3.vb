' Loads the selection grids of the arrear calculation form and sets up their incremental search.
' FillGrid reads each master list through BCLWorkforce.BCLCommonMaster, binds it to a checkbox
' grid and keeps a copy of the table for searching. It then loads the employee list and keeps only
' rows matching a fixed left_date. While blnLoad is True the CellEnter handlers ignore the events
' that binding raises; after that, entering a cell records its column in strFieldNm, and a key
' typed in a grid is passed to that grid's search box, whose TextChanged handler calls
' Search_Master_TextChanged.
Imports System.Data
Imports System.Math
Imports System.Data.OleDb
Imports BasicFrmClass
Imports BasicFrmClass.GlobalPay
Imports System.Text.RegularExpressions
Imports Microsoft.Office.Interop
Partial Public Class frm_ArrearCalculation
    Inherits System.Windows.Forms.Form

#Region "Fill Grid"
    ''' <summary>
    ''' Each master block has its own Try, so a failure in one (for example a missing "Master_info"
    ''' table or column) shows the error and the next block still runs. The employee list block is
    ''' covered only by the outer Try, so an error there skips the rest of the employee grid setup
    ''' and the count label.
    ''' </summary>
    Private Sub FillGrid()
        Try
            ' Set before any binding so the CellEnter handlers, which return early while it is
            ' True, ignore the cell events the grids raise while their data sources and columns
            ' are being set.
            blnLoad = True

            Try
                ' The Using block disposes the master object once the table is read; only the
                ' DataTable is kept. Every block below follows this pattern, differing in the
                ' query name passed, the field that holds the table and the grid that shows it.
                Using CompMas As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_COMPANY", strDbType, intGlobalUserID)
                    Dt_company = CompMas.GetMaster(0, strDbType).Tables("Master_info")
                End Using

                ' Clearing DataSource first detaches the grid from any table bound by an earlier
                ' call before the new table is attached.
                dgv_Company.DataSource = Nothing
                dgv_Company.DataSource = Dt_company
                ' Every grid in this method starts with a "chk" checkbox column, then its visible
                ' text columns, and adds the id key column with width 0.
                dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgv_Company.CreateTextBox("company_nm", "Company Name", 100, True, True)
                dgv_Company.CreateTextBox("id", "id", 0, True, False)

                dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgv_Company.MultiSelect = False
                dgv_Company.AllowUserToResizeRows = False
                dgv_Company.ColumnHeadersHeight = 24
                ' Copy gives an independent table with the same schema and rows as Dt_company at
                ' this point; it is the last argument the company search box passes to
                ' Search_Master_TextChanged.
                Dt_SearchCompany = Dt_company.Copy
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try


            Try
                Using BranchMas As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_BRANCH", strDbType, intGlobalUserID)
                    dt_Branch = BranchMas.GetMaster(0, strDbType).Tables("Master_info")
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
                Using DeptMas As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DEPARTMENT", strDbType, intGlobalUserID)
                    dt_department = DeptMas.GetMaster(0, strDbType).Tables("Master_info")
                End Using
                dgv_Department.DataSource = Nothing
                dgv_Department.DataSource = dt_department
                dgv_Department.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgv_Department.CreateTextBox("name", "Department", 100, True, True)
                dgv_Department.CreateTextBox("id", "id", 0, True, False)
                dgv_Department.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                ' From the department grid on, AllowUserToAddRows is set to False so no blank new
                ' row appears under the list; the company and branch grids do not set it.
                dgv_Department.AllowUserToAddRows = False
                dgv_Department.MultiSelect = False
                dgv_Department.AllowUserToResizeRows = False
                dgv_Department.ColumnHeadersHeight = 24
                Dt_SearchDepartment = dt_department.Copy
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try

            Try
                Using DesigMas As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DESIGNATION", strDbType, intGlobalUserID)
                    Dt_Designation = DesigMas.GetMaster(0, strDbType).Tables("Master_info")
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


            Try
                ' The grade, shift group and shift masters pass 1 as the last constructor
                ' argument, while company, branch, department, designation, employee group and pay
                ' group pass intGlobalUserID.
                Using GradeMas As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_GRADE", strDbType, 1)
                    Dt_Grade = GradeMas.GetMaster(0, strDbType).Tables("Master_info")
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


            Try
                ' Starting from an empty table means that if GetMaster throws, Dt_ShiftGroup holds
                ' an empty table rather than one from an earlier load when the Catch runs.
                Dt_ShiftGroup = New DataTable
                Using ShiftGrpMas As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFTGROUP", strDbType, 1)
                    Dt_ShiftGroup = ShiftGrpMas.GetMaster(0, strDbType).Tables("Master_info")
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

            Try
                Dt_ShiftMst = New DataTable
                Using ShiftMstMas As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFT", strDbType, 1)
                    Dt_ShiftMst = ShiftMstMas.GetMaster(0, strDbType).Tables("Master_info")
                End Using
                dgv_Shift.DataSource = Nothing
                dgv_Shift.DataSource = Dt_ShiftMst
                dgv_Shift.CreateCheckBox("chk", "", 30, False, True, False, False)
                ' The shift grid shows name, start time, end time and group name; id and grp_id
                ' are added at width 0, and the group column, not the name, is the one set to
                ' fill.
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
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try

            Try

                Dt_EmpGrp = New DataTable
                Using EGrp As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_EMPGRP", strDbType, intGlobalUserID)
                    Dt_EmpGrp = EGrp.GetMaster(0, strDbType).Tables("Master_info")
                End Using
                ' The employee group and pay group grids are bound without first clearing
                ' DataSource.
                dgv_EmpGrp.DataSource = Dt_EmpGrp
                dgv_EmpGrp.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgv_EmpGrp.CreateTextBox("name", "Emp Group", 100, True, True)
                dgv_EmpGrp.CreateTextBox("id", "id", 0, True, False)
                dgv_EmpGrp.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgv_EmpGrp.AllowUserToAddRows = False
                dgv_EmpGrp.MultiSelect = False
                dgv_EmpGrp.AllowUserToResizeRows = False
                dgv_EmpGrp.ColumnHeadersHeight = 24
                Dt_SearchEmpGrp = Dt_EmpGrp.Copy()
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try

            Try
                Dt_PayGrp = New DataTable
                Using PayGrp As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_PAYGRP", strDbType, intGlobalUserID)
                    Dt_PayGrp = PayGrp.GetMaster(0, strDbType).Tables("Master_info")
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
                Dt_SearchPayGrp = Dt_PayGrp.Copy()
            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try


            ' The employee list is read from Tables(0) rather than a named table and passes 0 as
            ' the last argument.
            Using EmployeeList As New BCLWorkforce.BCLCommonMaster(G_ConString, "REP_EMP_LIST", strDbType, 0)
                Dt_employee = EmployeeList.GetMaster(0, strDbType).Tables(0)
            End Using

            ' The filter stays on Dt_employee's DefaultView; ToTable then copies only the rows
            ' passing it into Dt_EmpList, so Dt_employee keeps every row while the grid shows the
            ' filtered set.
            Dt_employee.DefaultView.RowFilter = (String.Format("(left_date= '01-01-1900 00:00:00')"))
            Dt_EmpList = Dt_employee.DefaultView.ToTable

            dgv_EmpList.DataSource = Nothing
            dgv_EmpList.DataSource = Dt_EmpList
            dgv_EmpList.GridDateFormat = "dd/MM/yyyy"
            ' Only chk, Employee Code, Card No, Employee Name and Joining Date get a non-zero
            ' width; every other column, including the id columns, is created with width 0.
            dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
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
            dgv_EmpList.CreateTextBox("left_date", "left_date", 0, True, False)
            dgv_EmpList.CreateTextBox("join_date", "join_date", 0, True, False)
            dgv_EmpList.CreateTextBox("row_num", "row_num", 0, True, False)
            dgv_EmpList.CreateTextBox("WorkingYear", "WorkingYear", 0, True, False)
            dgv_EmpList.MultiSelect = False
            dgv_EmpList.AllowUserToResizeRows = False
            dgv_EmpList.ColumnHeadersHeight = 24

            dgv_EmpList.Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' Freezing chk keeps the checkbox column in view while this wide grid scrolls
            ' horizontally.
            dgv_EmpList.Columns("chk").Frozen = True

            ' Counts the filtered table, not Dt_employee: with 250 employees of whom 30 have
            ' another left_date, the label reads "No. of Employees :220".
            lbl_No_of_Emp.Text = "No. of Employees :" & Dt_EmpList.Rows.Count

            ' Cleared only here, after all grids are bound, so CellEnter starts updating
            ' strFieldNm and the search labels from the user's first cell change.
            blnLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
#End Region

#Region "Search Company"
    ''' <summary>
    ''' Each search box passes five values to Search_Master_TextChanged: the bound table, its grid,
    ''' strFieldNm, the box itself and the copy taken in FillGrid.
    ''' </summary>
    Private Sub txt_SearchComp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchComp.TextChanged
        Try
            Search_Master_TextChanged(Dt_company, dgv_Company, strFieldNm, txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Entering a cell sets the column used for the next search and relabels the company search box
    ''' with that column's header, e.g. "Search Company Name" after a name cell is entered.
    ''' </summary>
    Private Sub dgv_Company_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            ' Binding in FillGrid raises CellEnter; returning here keeps those events from
            ' overwriting strFieldNm and the label.
            If blnLoad = True Then Exit Sub
            ' strFieldNm is one field shared by every grid on the form; each search box filters on
            ' the current column of its own grid, and uses strFieldNm only while that grid has no
            ' current cell.
            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name
            Lbl_SearchComp.Text = "Search " & dgv_Company.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A character typed while the company grid has focus goes to Data_Grid_KeyPress together with
    ''' the company search box.
    ''' </summary>
    Private Sub dgv_Company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchComp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Search Branch"
    ''' <summary>
    ''' Branch search mirrors the company handlers with dt_Branch, dgv_Branch and Dt_SearchBranch;
    ''' strFieldNm holds whatever column was last entered, e.g. "company_nm" if the company grid was
    ''' entered after the branch grid.
    ''' </summary>
    Private Sub txt_SearchBranch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchBranch.TextChanged
        Try
            Search_Master_TextChanged(dt_Branch, dgv_Branch, strFieldNm, txt_SearchBranch, Dt_SearchBranch)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Entering a branch name cell sets strFieldNm to "name" and the label to "Search
    ''' Branch/Location".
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
    ''' Keys typed in the branch grid are forwarded to txt_SearchBranch through Data_Grid_KeyPress.
    ''' </summary>
    Private Sub dgv_Branch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Branch.KeyPress
        Try

            Data_Grid_KeyPress(txt_SearchBranch, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Search Department"
    ''' <summary>
    ''' Department search passes dt_department, dgv_Department and Dt_SearchDepartment, with the
    ''' same shared strFieldNm.
    ''' </summary>
    Private Sub txt_SearchDept_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchDept.TextChanged
        Try
            Search_Master_TextChanged(dt_department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Entering a department name cell sets strFieldNm to "name" and the label to "Search
    ''' Department".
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

    Private Sub dgv_Department_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Department.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchDept, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Search Designation"
    ''' <summary>
    ''' Designation search passes Dt_Designation, dgv_Designation and Dt_SearchDesignation with
    ''' strFieldNm.
    ''' </summary>
    Private Sub txt_SearchDesig_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchDesig.TextChanged
        Try
            Search_Master_TextChanged(Dt_Designation, dgv_Designation, strFieldNm, txt_SearchDesig, Dt_SearchDesignation)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Entering a designation name cell sets strFieldNm to "name" and the label to "Search
    ''' Designation".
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

    Private Sub dgv_Designation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Designation.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchDesig, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Search Shift"
    ''' <summary>
    ''' Shift group search passes Dt_ShiftGroup and Dt_SearchShiftGroup; the shift search below
    ''' passes Dt_ShiftMst and Dt_SearchShiftMst.
    ''' </summary>
    Private Sub txt_SearchShiftGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            Search_Master_TextChanged(Dt_ShiftGroup, dgv_ShiftGroup, strFieldNm, txt_SearchShiftGroup, Dt_SearchShiftGroup)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other grids, the shift group and shift CellEnter handlers only set strFieldNm and
    ''' change no search label.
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
    ''' Keys typed in the shift group grid are forwarded to txt_SearchShiftGroup through
    ''' Data_Grid_KeyPress.
    ''' </summary>
    Private Sub dgv_ShiftGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_ShiftGroup.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShiftGroup, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub txt_SearchShift_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchShift.TextChanged
        Try
            Search_Master_TextChanged(Dt_ShiftMst, dgv_Shift, strFieldNm, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Entering a shift cell can set strFieldNm to shift_name, shift_start, shift_end, shift_group
    ''' or any other dgv_Shift column that gets a current cell.
    ''' </summary>
    Private Sub dgv_Shift_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellEnter
        Try

            If blnLoad = True Then Exit Sub

            strFieldNm = dgv_Shift.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' As with the other grids, a key typed in the shift grid is forwarded to txt_SearchShift
    ''' through Data_Grid_KeyPress.
    ''' </summary>
    Private Sub dgv_Shift_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Shift.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShift, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

End Class
