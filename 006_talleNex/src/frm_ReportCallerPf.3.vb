' Fills the selection controls of frm_ReportCallerPf. Fill_Allgrid pulls each master list
' (company, branch, bank, department, designation, grade, shift group, shift, employee group, pay
' group, employee category) through BCLWorkforce.BCLCommonMaster and binds it to a checkbox grid
' or a combo box. Fill_GridEmployee builds the checkable employee list, and Fill_comboBox sets the
' fixed filter and grouping choices. Every loaded table is kept in a form field, and each
' grid-bound one also gets a Dt_Search* copy after binding. Fill_GridEmployee reads dt_Branch and
' ddl_Branch, so it depends on Fill_Allgrid having filled them first.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frm_ReportCallerPf
    Inherits System.Windows.Forms.Form

#Region "Declaration"

#End Region

#Region "Data"
    ''' <summary>
    ''' Each master list is loaded in its own Try block, so a failing query shows an error for that
    ''' list only and the lists after it still load. Every list is the "Master_info" table of the
    ''' DataSet that GetMaster(0, strDbType) returns.
    ''' </summary>
    Private Sub Fill_Allgrid()
        Try
            ' The Using block disposes the BCLCommonMaster object as soon as the table is taken;
            ' the DataTable itself stays referenced by the form field.
            Using DT As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_COMPANY", strDbType, intGlobalUserID)
                Dt_company = DT.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' Setting DataSource to Nothing first makes the following assignment a full rebind,
            ' even when the same table object was bound before.
            dgv_Company.DataSource = Nothing
            dgv_Company.DataSource = Dt_company
            dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Company.CreateTextBox("company_nm", "Company Name", 100, True, True)
            ' The id column is created with width 0 and the last flag False, so it carries the key
            ' for each row without taking grid space.
            dgv_Company.CreateTextBox("id", "id", 0, True, False)
            dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Company.MultiSelect = False
            dgv_Company.AllowUserToResizeRows = False
            dgv_Company.ColumnHeadersHeight = 24
            ' DataTable.Copy gives a separate table with the same columns and rows, so sorting,
            ' filtering or checking rows in the bound table leaves this snapshot as loaded.
            Dt_SearchCompany = Dt_company.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Using dtbr As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_BRANCH", strDbType, intGlobalUserID)
                dt_Branch = dtbr.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' A synthetic row with id 0 and name "All" is added to the branch list. After
            ' SortTable orders the table by id, this row comes ahead of any branch with a positive
            ' id, and the SelectedIndex = 0 below then picks it.
            Dim dtBranch As DataRow
            dtBranch = dt_Branch.NewRow
            dtBranch("id") = 0
            dtBranch("name") = "All"
            dt_Branch.Rows.Add(dtBranch)
            SortTable(dt_Branch, "id")
            ' The selection and old items are cleared before the new source is set, so no
            ' selection from an earlier load survives the reload.
            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.DatiDaTabella
            ddl_Branch.SourceDataString = New String() {"name", "id"}
            ddl_Branch.SourceDataTable = dt_Branch
            ' Index 0 is only set when the table has rows; selecting index 0 in an empty list
            ' would throw.
            If dt_Branch.Rows.Count > 0 Then ddl_Branch.SelectedIndex = 0
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        ''----------------------------------------bank Name

        Try
            ' The bank list is queried here and again in the next block into two separate tables,
            ' Dt_bankname and Dt_bankdrawn, so the two combo boxes are not bound to one shared
            ' DataTable.
            Using dtPayTYpe As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_BANK", strDbType, intGlobalUserID)
                Dt_bankname = dtPayTYpe.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            SortTable(Dt_bankname, "id")
            ddl_Bank.SelectedIndex = -1
            ddl_Bank.Items.Clear()
            ddl_Bank.LoadingType = CustomComboBox.CaricamentoCombo.DatiDaTabella
            ddl_Bank.SourceDataString = New String() {"name", "id"}
            ddl_Bank.SourceDataTable = Dt_bankname
            If Dt_bankname.Rows.Count > 0 Then ddl_Bank.SelectedIndex = 0
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        ''---------------------------------bankdrawn
        Try
            Using dtPayTYpe As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_BANK", strDbType, intGlobalUserID)
                Dt_bankdrawn = dtPayTYpe.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            SortTable(Dt_bankdrawn, "id")
            ddl_bankdrawn.SelectedIndex = -1
            ddl_bankdrawn.Items.Clear()
            ddl_bankdrawn.LoadingType = CustomComboBox.CaricamentoCombo.DatiDaTabella
            ddl_bankdrawn.SourceDataString = New String() {"name", "id"}
            ddl_bankdrawn.SourceDataTable = Dt_bankdrawn
            If Dt_bankdrawn.Rows.Count > 0 Then ddl_bankdrawn.SelectedIndex = 0
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            Using dt As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DEPARTMENT", strDbType, intGlobalUserID)
                dt_department = dt.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Department.DataSource = Nothing
            dgv_Department.DataSource = dt_department
            dgv_Department.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Department.CreateTextBox("name", "Department", 100, True, True)
            dgv_Department.CreateTextBox("id", "id", 0, True, False)
            dgv_Department.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Department.AllowUserToAddRows = False
            dgv_Department.MultiSelect = False
            dgv_Department.AllowUserToResizeRows = False
            dgv_Department.ColumnHeadersHeight = 24
            Dt_SearchDepartment = dt_department.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


        Try
            Using dt As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DESIGNATION", strDbType, intGlobalUserID)
                Dt_Designation = dt.GetMaster(0, strDbType).Tables("Master_info")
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
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            ' Grade, shift group and shift are loaded with 1 as the last constructor argument,
            ' where the other lists pass intGlobalUserID.
            Using dt As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_GRADE", strDbType, 1)
                Dt_Grade = dt.GetMaster(0, strDbType).Tables("Master_info")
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
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            ' The field is set to an empty table before the query, so if the constructor or
            ' GetMaster throws, Dt_ShiftGroup is left empty rather than holding the previous load.
            Dt_ShiftGroup = New DataTable
            Using DT As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFTGROUP", strDbType, 1)
                Dt_ShiftGroup = DT.GetMaster(0, strDbType).Tables("Master_info")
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
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Dt_ShiftMst = New DataTable
            Using DT As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFT", strDbType, 1)
                Dt_ShiftMst = DT.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Shift.DataSource = Nothing
            dgv_Shift.DataSource = Dt_ShiftMst
            dgv_Shift.CreateCheckBox("chk", "", 30, False, True, False, False)
            ' The shift grid shows name, in time, out time and group; the Fill column here is
            ' shift_group, and both id and grp_id are kept at width 0.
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

        ''============================= EMP GROUP OR PAY GROUP ========================
        Try

            Dt_EmpGrp = New DataTable
            Using DT As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_EMPGRP", strDbType, intGlobalUserID)
                Dt_EmpGrp = DT.GetMaster(0, strDbType).Tables("Master_info")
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
            Dt_SearchEmpGrp = Dt_EmpGrp.Copy()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


        Try

            Dt_PayGrp = New DataTable
            Using DT As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_PAYGRP", strDbType, intGlobalUserID)
                Dt_PayGrp = DT.GetMaster(0, strDbType).Tables("Master_info")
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
        Try
            Dt_EmpGroup = New DataTable
            ' The employee category list is only stored in Dt_EmpGroup; it is not bound to any
            ' control in this method.
            Using DT As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDbType, intGlobalUserID)
                Dt_EmpGroup = DT.GetMaster(0, strDbType).Tables("Master_info")
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        ''====================================================================================================
    End Sub

    ''' <summary>
    ''' intCond goes straight to GetMaster as its first argument (102 by default), where the master
    ''' loads above pass 0.
    ''' </summary>
    Private Sub Fill_GridEmployee(Optional intCond As Integer = 102)
        Try
            Dim drBr As DataRow()
            ' The selected branch is found by matching the combo text against the name column.
            ' Single quotes are doubled so a name such as Main's builds the expression
            ' name='Main''s' instead of a broken filter.
            drBr = dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            ' With no match, intBranchID falls back to 0, the same id the synthetic "All" row
            ' carries.
            If drBr.Length > 0 Then
                intBranchID = drBr(0)("id")
            Else
                intBranchID = 0
            End If
            Using dt As New BCLWorkforce.BCLCommonMaster(G_ConString, "REP_EMP_LIST", strDbType, intGlobalUserID)
                Dt_EmpList = dt.GetMaster(intCond, strDbType).Tables("Master_info")
            End Using
            ' The comma list is built from every row of dt_Branch, not just the selected branch;
            ' only rows whose id is 0, such as the "All" row, are left out.
            strBranchID = New Text.StringBuilder
            For intRow = 0 To dt_Branch.Rows.Count - 1
                intrec = IIf(IsDBNull(dt_Branch.Rows(intRow)("id").ToString), 0, dt_Branch.Rows(intRow)("id").ToString)
                If intrec <> 0 Then
                    strBranchID.Append(dt_Branch.Rows(intRow)("id").ToString & ",")
                End If
            Next
            ' When no branch has a non-zero id, "0," is appended so the IN list is never empty and
            ' the filter becomes branch_id in (0).
            If strBranchID.Length = 0 Then
                strBranchID.Append(0 & ",")
            End If
            ' Mid keeps all but the last character to drop the trailing comma. For branch ids 0, 3
            ' and 5 the builder holds "3,5,", the list becomes "3,5", and the filter is branch_id
            ' in (3,5).
            Dt_EmpList.DefaultView.RowFilter = "branch_id in (" & Mid(strBranchID.ToString(), 1, strBranchID.Length - 1) & ") "
            ' ToTable copies only the rows that pass the filter into a new table, so from here on
            ' Dt_EmpList holds just those rows and no longer depends on the view's filter.
            Dt_EmpList = Dt_EmpList.DefaultView.ToTable
            dgv_EmpList.DataSource = Nothing
            ' Moving chk to ordinal 0 makes the checkbox the first column; the returned table must
            ' contain a "chk" column, otherwise this throws and the error is shown by the Catch.
            Dt_EmpList.Columns("chk").SetOrdinal(0)
            dgv_EmpList.DataSource = Dt_EmpList
            dgv_EmpList.GridDateFormat = "dd/MM/yyyy"
            dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 110, True, True)
            dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Father Name", "Father Name", 200, True, True)
            dgv_EmpList.CreateTextBox("Birth Date", "Birth Date", 80, True, True)
            dgv_EmpList.CreateTextBox("Joining Date", "Joining Date", 95, True, True)
            dgv_EmpList.CreateTextBox("Employment Type", "Employment Type", 120, True, False)

            ' The key and raw-value columns below are created with width 0 and the last flag
            ' False, so they stay in each row's data without taking grid space.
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
            dgv_EmpList.CreateTextBox("PfValidity", "PfValidity", 0, True, False)
            dgv_EmpList.CreateTextBox("EsicValidity", "EsicValidity", 0, True, False)
            dgv_EmpList.MultiSelect = False
            dgv_EmpList.AllowUserToResizeRows = False
            dgv_EmpList.ColumnHeadersHeight = 24
            dgv_EmpList.Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' Freezing chk keeps the checkbox column in place while the wide employee grid is
            ' scrolled horizontally.
            dgv_EmpList.Columns("chk").Frozen = True
            Dt_SearchEmpList = Dt_EmpList.Copy
            ' The counters are set for the newly bound list: TotalCheckBoxes takes the grid's row
            ' count and TotalCheckedCheckBoxes starts again at 0.
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Both lists are cleared and refilled with fixed text, so calling this again does not
    ''' duplicate items. The order of Add calls sets each option's index, and SelectedIndex = 0
    ''' makes "Month Wise" and "Without Grouping" the defaults.
    ''' </summary>
    Private Sub Fill_comboBox()
        Try
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Month Wise")
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.Items.Add("Year Wise")
            ddl_FilterBy.SelectedIndex = 0
            ddl_GroupBy.Items.Clear()
            ddl_GroupBy.Items.Add("Without Grouping")
            ddl_GroupBy.Items.Add("Group by Location")
            ddl_GroupBy.Items.Add("Group by Department")
            ddl_GroupBy.Items.Add("Group by Designation")
            ddl_GroupBy.SelectedIndex = 0
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


End Class
