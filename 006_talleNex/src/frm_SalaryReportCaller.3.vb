' Loads the selection lists for a salary report form and then the employee list those selections
' apply to. Fill_AllGrid fetches each master list (company, branch, department, designation,
' grade, shift group, shift, employee group, pay group, allowance, employee category) through
' BCLCommonMaster by command name. It binds each list to its checkbox grid or to the branch combo,
' and keeps a separate copy in the matching Dt_Search field. Fill_GridEmployee reads Dt_Branch and
' ddl_Branch, so it needs Fill_AllGrid to have run first. Each grid section has its own Try, so a
' failed list shows an error and loading moves on to the next one.
Imports System.Data.SqlClient
Imports System.Text
Imports Microsoft.Office.Interop
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports BCLWorkforce
Partial Public Class frm_SalaryReportCaller
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills every master grid and the branch combo in turn. Each block fetches the "Master_info"
    ''' table, rebinds the grid, builds its columns and stores a snapshot copy.
    ''' </summary>
    Private Sub Fill_AllGrid()
        Try
            ' The Using block disposes the master object as soon as the table has been taken from
            ' the returned DataSet, so the table outlives the object that loaded it.
            Using _ObjCompany As New BCLCommonMaster(G_ConString, "SELECT_COMPANY", strDbType, intGlobalUserID)
                Dt_Company = _ObjCompany.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' Clearing DataSource before rebinding drops the old binding, so calling this method
            ' again binds the freshly fetched table instead of the previous one.
            dgv_Company.DataSource = Nothing
            dgv_Company.DataSource = Dt_Company
            Me.dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)
            Me.dgv_Company.CreateTextBox("company_nm", "Company Name", 100, True, True)
            Me.dgv_Company.CreateTextBox("id", "id", 0, True, False)
            Me.dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Me.dgv_Company.MultiSelect = False
            Me.dgv_Company.AllowUserToResizeRows = False
            Me.dgv_Company.ColumnHeadersHeight = 24
            ' Copy duplicates both the schema and the rows, so later changes to the bound
            ' Dt_Company do not reach Dt_SearchCompany.
            Dt_SearchCompany = Dt_Company.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            Using _objbranch As New BCLCommonMaster(G_ConString, "SELECT_BRANCH", strDbType, intGlobalUserID)
                Dt_Branch = _objbranch.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' Adds an "All" entry with id 0 to the branch table. Fill_GridEmployee skips id 0 when
            ' it builds its branch filter, so this row never becomes a filter value.
            Dim dr As DataRow = Dt_Branch.NewRow
            dr("id") = 0
            dr("name") = "All"
            Dt_Branch.Rows.Add(dr)
            SortTable(Dt_Branch, "id")
            ' The selection is reset and the items cleared before the combo is switched to
            ' DataTable loading, so no old entries or old selection stay behind.
            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            With ddl_Branch
                ' New String(1) creates a two-element array (indices 0 and 1) that holds the
                ' "name" and "id" column names for the combo.
                .SourceDataString = New String(1) {"name", "id"}
                .SourceDataTable = Dt_Branch
            End With
            ' The "All" row has just been added, so the table has at least one row here and index
            ' 0 is selected.
            If Dt_Branch.Rows.Count > 0 Then
                ddl_Branch.SelectedIndex = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Using _ObjDepartment As New BCLCommonMaster(G_ConString, "SELECT_DEPARTMENT", strDbType, intGlobalUserID)
                Dt_Department = _ObjDepartment.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Department.DataSource = Nothing
            dgv_Department.DataSource = Dt_Department
            Me.dgv_Department.CreateCheckBox("chk", "", 30, False, True, False, False)
            Me.dgv_Department.CreateTextBox("name", "Department", 100, True, True)
            Me.dgv_Department.CreateTextBox("id", "id", 0, True, False)
            Me.dgv_Department.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Me.dgv_Department.AllowUserToAddRows = False
            Me.dgv_Department.MultiSelect = False
            Me.dgv_Department.AllowUserToResizeRows = False
            Me.dgv_Department.ColumnHeadersHeight = 24
            Dt_SearchDepartment = Dt_Department.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            Using _ObjDesignation As New BCLCommonMaster(G_ConString, "SELECT_DESIGNATION", strDbType, intGlobalUserID)
                Dt_Designation = _ObjDesignation.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Designation.DataSource = Nothing
            dgv_Designation.DataSource = Dt_Designation
            Me.dgv_Designation.CreateCheckBox("chk", "", 30, False, True, False, False)
            Me.dgv_Designation.CreateTextBox("name", "Designation", 100, True, True)
            Me.dgv_Designation.CreateTextBox("id", "id", 0, True, False)
            Me.dgv_Designation.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Me.dgv_Designation.AllowUserToAddRows = False
            Me.dgv_Designation.MultiSelect = False
            Me.dgv_Designation.AllowUserToResizeRows = False
            Me.dgv_Designation.ColumnHeadersHeight = 24
            Dt_SearchDesignation = Dt_Designation.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            ' The grade, shift group and shift loads pass 1 as the last constructor argument,
            ' where the other lists pass intGlobalUserID.
            Using _ObjGrade As New BCLCommonMaster(G_ConString, "SELECT_GRADE", strDbType, 1)
                Dt_Grade = _ObjGrade.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Grade.DataSource = Nothing
            dgv_Grade.DataSource = Dt_Grade
            Me.dgv_Grade.CreateCheckBox("chk", "", 30, False, True, False, False)
            Me.dgv_Grade.CreateTextBox("name", "Grade", 100, True, True)
            Me.dgv_Grade.CreateTextBox("id", "id", 0, True, False)
            Me.dgv_Grade.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Me.dgv_Grade.AllowUserToAddRows = False
            Me.dgv_Grade.MultiSelect = False
            Me.dgv_Grade.AllowUserToResizeRows = False
            Me.dgv_Grade.ColumnHeadersHeight = 24
            Dt_SearchGrade = Dt_Grade.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            ' The field is set to an empty table first. If GetMaster throws, the assignment inside
            ' the Using never happens, and Dt_ShiftGroup holds this empty table rather than the
            ' previous one.
            Dt_ShiftGroup = New DataTable
            Using _ObjShiftGroup As New BCLCommonMaster(G_ConString, "SELECT_SHIFTGROUP", strDbType, 1)
                Dt_ShiftGroup = _ObjShiftGroup.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_ShiftGroup.DataSource = Nothing
            dgv_ShiftGroup.DataSource = Dt_ShiftGroup
            Me.dgv_ShiftGroup.CreateCheckBox("chk", "", 30, False, True, False, False)
            Me.dgv_ShiftGroup.CreateTextBox("name", "Shift Group", 100, True, True)
            Me.dgv_ShiftGroup.CreateTextBox("id", "id", 0, True, False)
            Me.dgv_ShiftGroup.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Me.dgv_ShiftGroup.AllowUserToAddRows = False
            Me.dgv_ShiftGroup.MultiSelect = False
            Me.dgv_ShiftGroup.AllowUserToResizeRows = False
            Me.dgv_ShiftGroup.ColumnHeadersHeight = 24
            Dt_SearchShiftGroup = Dt_ShiftGroup.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            Dt_ShiftMst = New DataTable
            Using _ObjShiftMst As New BCLCommonMaster(G_ConString, "SELECT_SHIFT", strDbType, 1)
                Dt_ShiftMst = _ObjShiftMst.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Shift.DataSource = Nothing
            dgv_Shift.DataSource = Dt_ShiftMst
            Me.dgv_Shift.CreateCheckBox("chk", "", 30, False, True, False, False)
            ' The shift grid shows the start time, end time and group of each shift, and carries
            ' both the shift id and its group id in zero-width columns.
            Me.dgv_Shift.CreateTextBox("shift_name", "Shift Name", 100, True, True)
            Me.dgv_Shift.CreateTextBox("shift_start", "In Time", 70, True, True)
            Me.dgv_Shift.CreateTextBox("shift_end", "out Time", 70, True, True)
            Me.dgv_Shift.CreateTextBox("shift_group", "Shift Group", 100, True, True)
            Me.dgv_Shift.CreateTextBox("id", "id", 0, True, False)
            Me.dgv_Shift.CreateTextBox("grp_id", "grp_id", 0, True, False)
            Me.dgv_Shift.Columns("shift_group").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Me.dgv_Shift.AllowUserToAddRows = False
            Me.dgv_Shift.MultiSelect = False
            Me.dgv_Shift.AllowUserToResizeRows = False
            Me.dgv_Shift.ColumnHeadersHeight = 24
            Dt_SearchShiftMst = Dt_ShiftMst.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Try
            Dt_EmpGrp = New DataTable
            Using _ObjEmpGrp As New BCLCommonMaster(G_ConString, "SELECT_EMPGRP", strDbType, intGlobalUserID)
                Dt_EmpGrp = _ObjEmpGrp.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' Unlike the grids above, the employee group, pay group and allowance grids are bound
            ' without first setting DataSource to Nothing.
            dgv_EmpGrp.DataSource = Dt_EmpGrp
            Me.dgv_EmpGrp.CreateCheckBox("chk", "", 30, False, True, False, False)
            Me.dgv_EmpGrp.CreateTextBox("name", "Emp Group", 100, True, True)
            Me.dgv_EmpGrp.CreateTextBox("id", "id", 0, True, False)
            Me.dgv_EmpGrp.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Me.dgv_EmpGrp.AllowUserToAddRows = False
            Me.dgv_EmpGrp.MultiSelect = False
            Me.dgv_EmpGrp.AllowUserToResizeRows = False
            Me.dgv_EmpGrp.ColumnHeadersHeight = 24
            Dt_SearchEmpGrp = Dt_EmpGrp.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


        Try
            Dt_PayGrp = New DataTable
            Using _ObjPayGrp As New BCLCommonMaster(G_ConString, "SELECT_PAYGRP", strDbType, intGlobalUserID)
                Dt_PayGrp = _ObjPayGrp.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_PayGrp.DataSource = Dt_PayGrp
            Me.dgv_PayGrp.CreateCheckBox("chk", "", 30, False, True, False, False)
            Me.dgv_PayGrp.CreateTextBox("name", "Pay Group", 100, True, True)
            Me.dgv_PayGrp.CreateTextBox("id", "id", 0, True, False)
            Me.dgv_PayGrp.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Me.dgv_PayGrp.AllowUserToAddRows = False
            Me.dgv_PayGrp.MultiSelect = False
            Me.dgv_PayGrp.AllowUserToResizeRows = False
            Me.dgv_PayGrp.ColumnHeadersHeight = 24
            Dt_SearchPayGrp = Dt_PayGrp.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Dt_AlwMst = New DataTable
            Using _ObjDeducMst As New BCLCommonMaster(G_ConString, "SELECT_ALWMST", strDbType, intGlobalUserID)
                Dt_AlwMst = _ObjDeducMst.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Alw.DataSource = Dt_AlwMst
            Me.dgv_Alw.CreateCheckBox("chk", "", 30, False, True, False, False)
            Me.dgv_Alw.CreateTextBox("disp_name", "Short Name", 100, True, True)
            Me.dgv_Alw.CreateTextBox("name", "Name", 250, True, True)
            Me.dgv_Alw.CreateTextBox("tag_type", "Nature", 150, True, True)
            Me.dgv_Alw.CreateTextBox("id", "id", 0, True, False)
            Me.dgv_Alw.Columns("tag_type").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Me.dgv_Alw.AllowUserToAddRows = False
            Me.dgv_Alw.MultiSelect = False
            Me.dgv_Alw.AllowUserToResizeRows = False
            Me.dgv_Alw.ColumnHeadersHeight = 24
            Dt_SeacrhAlwMst = Dt_AlwMst.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        ' This employee category load has no Try block, so a failure here reaches the caller of
        ' Fill_AllGrid instead of ShowErrorMessage.
        Dt_EmpGroup = New DataTable
        Using _ObjEmpCateg As New BCLCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDbType, intGlobalUserID)
            Dt_EmpGroup = _ObjEmpCateg.GetMaster(0, strDbType).Tables("Master_info")
        End Using
    End Sub

    ''' <summary>
    ''' Loads the full employee list and keeps only the rows whose branch_id is among the real
    ''' branch ids in Dt_Branch. It then binds the result to dgv_EmpList and resets the checkbox
    ''' counters.
    ''' </summary>
    Private Sub Fill_GridEmployee()
        Try
            Dim dr_Branch() As DataRow
            ' Single quotes in the branch text are doubled so the Select expression stays valid.
            ' For example, O'Hara becomes name='O''Hara'.
            dr_Branch = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            ' If no branch name matches the combo text, intBranchID falls back to 0, the same id
            ' the "All" row carries.
            If dr_Branch.Length > 0 Then
                intBranchID = dr_Branch(0).Item("id")
            Else
                intBranchID = 0
            End If

            Using _ObjEmpList As New BCLCommonMaster(G_ConString, "REP_EMP_LIST", strDbType, intGlobalUserID)
                Dt_EmpList = _ObjEmpList.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            strBranchID = New StringBuilder
            For intRow = 0 To Dt_Branch.Rows.Count - 1
                ' IIf evaluates both of its branches. The id text ends up in intRec, so rows whose
                ' id is 0, such as the added "All" row, are left out of the list.
                intRec = IIf(IsDBNull(Dt_Branch.Rows(intRow).Item("id").ToString), 0, Dt_Branch.Rows(intRow).Item("id").ToString)
                If intRec <> 0 Then
                    strBranchID.Append(Dt_Branch.Rows(intRow).Item("id").ToString + ",")
                End If
            Next
            ' If the only branch is the "All" row, "0," is appended so that the IN list is never
            ' empty. The filter then becomes "branch_id in (0) ".
            If strBranchID.Length = 0 Then
                strBranchID.Append(0 & ",")
            End If
            ' Mid keeps all but the last character, which drops the trailing comma. For branches 3
            ' and 7 the builder holds "3,7,", and the filter becomes "branch_id in (3,7) ". The
            ' filter uses every non-zero branch in Dt_Branch, not only the branch selected in the
            ' combo.
            Dt_EmpList.DefaultView.RowFilter = "branch_id in (" & Mid(strBranchID.ToString, 1, strBranchID.Length - 1) & ") "
            ' ToTable copies only the rows that pass the filter into a new table, so Dt_EmpList
            ' and everything bound to it from here on see the filtered rows only.
            Dt_EmpList = Dt_EmpList.DefaultView.ToTable
            dgv_EmpList.DataSource = Nothing
            ' Moving "chk" to ordinal 0 before binding puts the checkbox first in the grid. This
            ' needs the REP_EMP_LIST result to contain a "chk" column; otherwise the exception is
            ' caught and shown below.
            Dt_EmpList.Columns("chk").SetOrdinal(0)
            dgv_EmpList.DataSource = Dt_EmpList
            ' GridDateFormat is set before the columns are created, and the date columns below are
            ' created after it.
            dgv_EmpList.GridDateFormat = "dd/MM/yyyy"
            Me.dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
            Me.dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            Me.dgv_EmpList.CreateTextBox("Card No", "Card No", 110, True, True)
            Me.dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            Me.dgv_EmpList.CreateTextBox("Father Name", "Father Name", 200, True, True)
            Me.dgv_EmpList.CreateTextBox("Birth Date", "Birth Date", 80, True, True)
            Me.dgv_EmpList.CreateTextBox("Joining Date", "Joining Date", 95, True, True)
            Me.dgv_EmpList.CreateTextBox("Employment Type", "Employment Type", 120, True, False)
            ' The id and helper columns are created with width 0 and the second flag False, the
            ' same pattern used for the id columns of the master grids.
            Me.dgv_EmpList.CreateTextBox("employee_id", "employee_id", 0, True, False)
            Me.dgv_EmpList.CreateTextBox("branch_id", "branch_id", 0, True, False)
            Me.dgv_EmpList.CreateTextBox("department_id", "department_id", 0, True, False)
            Me.dgv_EmpList.CreateTextBox("Left Date", "Left Date", 0, True, False)
            Me.dgv_EmpList.CreateTextBox("comp_id", "comp_id", 0, True, False)
            Me.dgv_EmpList.CreateTextBox("shift_groupid", "shift_groupid", 0, True, False)
            Me.dgv_EmpList.CreateTextBox("shift_id", "shift_id", 0, True, False)
            Me.dgv_EmpList.CreateTextBox("designation_id", "designation_id", 0, True, False)
            Me.dgv_EmpList.CreateTextBox("grade_id", "grade_id", 0, True, False)
            Me.dgv_EmpList.CreateTextBox("category_id", "category_id", 0, True, False)
            Me.dgv_EmpList.CreateTextBox("paygroup_id", "paygroup_id", 0, True, False)
            Me.dgv_EmpList.CreateTextBox("left_date", "left_date", 0, True, False)
            Me.dgv_EmpList.CreateTextBox("join_date", "join_date", 0, True, False)
            Me.dgv_EmpList.CreateTextBox("row_num", "row_num", 0, True, False)
            Me.dgv_EmpList.CreateTextBox("WorkingYear", "WorkingYear", 0, True, False)
            Me.dgv_EmpList.CreateTextBox("PfValidity", "PfValidity", 0, True, False)
            Me.dgv_EmpList.CreateTextBox("EsicValidity", "EsicValidity", 0, True, False)



            dgv_EmpList.MultiSelect = False
            dgv_EmpList.AllowUserToResizeRows = False
            dgv_EmpList.ColumnHeadersHeight = 24
            ' Freezing "chk" at ordinal 0 keeps the checkbox column in place while the wide
            ' employee columns scroll horizontally.
            dgv_EmpList.Columns("chk").Frozen = True
            dgv_EmpList.Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' The snapshot is taken from the already branch-filtered table, so Dt_SearchEmpList
            ' holds only employees of real branches.
            Dt_SearchEmpList = Dt_EmpList.Copy
            ' The counters restart from the number of grid rows and zero ticked, so tick tracking
            ' begins fresh after each reload.
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


    End Sub

End Class
