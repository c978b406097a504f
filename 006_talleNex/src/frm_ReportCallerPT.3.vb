' The partial form loads master lists through BCLCommonMaster.GetMaster, binds them to check-box
' grids and combo boxes, and keeps an independent copy of each table in a matching Dt_Search*
' field. Fill_GridEmployee reads dt_Branch and ddl_Branch, which Fill_Allgrid fills, and limits
' the employee rows to the branch ids found there. A check box drawn over the employee grid header
' and the per-row "chk" cells share three fields: TotalCheckBoxes, TotalCheckedCheckBoxes and
' IsHeaderCheckBoxClicked. A header click pushes its state to every row. A row click adjusts the
' running count, and from that count the header is checked only when every row is checked.
Partial Public Class frm_ReportCallerPT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Centres HeaderCheckBox inside the display rectangle of the given cell, so it appears to sit
    ''' on the column header. GetCellDisplayRectangle with True returns only the visible part of the
    ''' cell, and it returns an empty rectangle when the cell is not displayed.
    ''' </summary>
    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        'Get the column header cell bounds 
        Dim oRectangle As Rectangle = Me.dgv_EmpList.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        Dim oPoint As New Point()

        'Change the location of the CheckBox to make it stay on the header
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1
        HeaderCheckBox.Location = oPoint
    End Sub
    ''' <summary>
    ''' Copies the header box's Checked state into the "chk" cell of every employee row. Because
    ''' every row ends up with the same value, the count can then be set directly instead of tracked
    ''' row by row.
    ''' </summary>
    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        ' The flag is raised only while the bulk update runs and is lowered after the count is
        ' set, so other code can tell these cell changes apart from single-row clicks.
        IsHeaderCheckBoxClicked = True

        For Each Row As DataGridViewRow In Me.dgv_EmpList.Rows
            ' DirectCast throws if the "chk" cell is not a DataGridViewCheckBoxCell. The exception
            ' is not caught here.
            DirectCast(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked


        Next
        ' RefreshEdit reloads the value of the cell currently being edited, so a cell that is open
        ' in edit mode shows the new value instead of its stale one.
        Me.dgv_EmpList.RefreshEdit()
        ' All rows checked means the count equals TotalCheckBoxes, and all unchecked means 0. IIf
        ' evaluates both arms, which is harmless here because both are plain values.
        TotalCheckedCheckBoxes = IIf(HCheckBox.Checked, TotalCheckBoxes, 0)
        IsHeaderCheckBoxClicked = False
    End Sub
    ''' <summary>
    ''' Keeps TotalCheckedCheckBoxes in step after one row's check cell changes, then syncs the
    ''' header box with it. A Nothing cell is ignored.
    ''' </summary>
    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox Is Nothing Then Exit Sub


        ' A DBNull value counts as unchecked. A Boolean True converts to -1 in Visual Basic, so
        ' IsChecked is -1 for checked and 0 for unchecked.
        Dim IsChecked As Integer = IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value)



        ' A non-zero IsChecked acts as True in AndAlso. The two bounds keep the count within
        ' 0..TotalCheckBoxes, so repeated events cannot push it past either end.
        If IsChecked AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
            TotalCheckedCheckBoxes += 1
        ElseIf IsChecked = 0 AndAlso (TotalCheckedCheckBoxes > 0) Then
            TotalCheckedCheckBoxes -= 1
        End If

        ' With 10 rows and 9 counted, checking a row brings the count to 10, which equals the
        ' total, so the header becomes checked. Unchecking one row afterwards gives 9 < 10, which
        ' clears the header.
        If TotalCheckedCheckBoxes < TotalCheckBoxes Then
            HeaderCheckBox.Checked = False
        ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
            HeaderCheckBox.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Loads each master list in its own Try block, so a failure in one list is reported through
    ''' ShowErrorMessage and the lists after it still load. Each grid block follows the same steps:
    ''' fetch the "Master_info" table, clear the old binding, bind the new table, define the
    ''' columns, and keep a copy.
    ''' </summary>
    Private Sub Fill_Allgrid()
        Try
            '''''''''''''''''''' To Fill Company data On Grid Company'''''''''''' 
            Using ObjFillGrid As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_COMPANY", strDbType, intGlobalUserID)
                Dt_company = ObjFillGrid.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            '''''''''''''tO FILL THE DATA GRID dgv_Company

            Me.dgv_Company.DataSource = Nothing
            ' The DataSource is cleared first so the previous binding is dropped before the new
            ' table is attached.
            Me.dgv_Company.DataSource = Dt_company


            Me.dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)
            Me.dgv_Company.CreateTextBox("company_nm", "Company Name", 100, True, True)
            Me.dgv_Company.CreateTextBox("id", "id", 0, True, False)

            Me.dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            Me.dgv_Company.MultiSelect = False
            Me.dgv_Company.AllowUserToResizeRows = False
            Me.dgv_Company.ColumnHeadersHeight = 24


            ' DataTable.Copy duplicates both structure and rows, so later changes to the bound
            ' Dt_company do not alter Dt_SearchCompany.
            Dt_SearchCompany = Dt_company.Copy

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

        'To Fill Data On Grid Branch

        Try

            'Load Branch Grid
            Using ObjData As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_BRANCH", strDbType, intGlobalUserID)
                dt_Branch = ObjData.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            'FOR ALL SELECT
            Dim row As DataRow = dt_Branch.NewRow()
            ' The synthetic "All" row carries id 0. Fill_GridEmployee also falls back to 0 when
            ' the selected branch name matches no row.
            row("id") = 0
            row("name") = "All"

            dt_Branch.Rows.Add(row)
            SortTable(dt_Branch, "id")
            ' The selection is cleared before the items are emptied and the combo is reloaded from
            ' dt_Branch.
            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.DatiSQL
            ' New String(1) creates a two-element array, with upper bound 1, that pairs the "name"
            ' and "id" columns of the source table.
            ddl_Branch.SourceDataString = New String(1) {"name", "id"}
            ddl_Branch.SourceDataTable = dt_Branch
            ' The "All" row has just been added, so the count is at least 1 whenever this point is
            ' reached.
            If dt_Branch.Rows.Count > 0 Then
                ddl_Branch.SelectedIndex = 0
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

        '''''''''''''tO FILL THE DATA GRID DEPARTMENT
        Try
            Using ObjFillDept As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DEPARTMENT", strDbType, intGlobalUserID)
                dt_department = ObjFillDept.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            Me.dgv_Department.DataSource = Nothing
            Me.dgv_Department.DataSource = dt_department


            Me.dgv_Department.CreateCheckBox("chk", "", 30, False, True, False, False)
            Me.dgv_Department.CreateTextBox("name", "Department", 100, True, True)
            Me.dgv_Department.CreateTextBox("id", "id", 0, True, False)
            Me.dgv_Department.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Me.dgv_Department.AllowUserToAddRows = False
            Me.dgv_Department.MultiSelect = False
            Me.dgv_Department.AllowUserToResizeRows = False
            Me.dgv_Department.ColumnHeadersHeight = 24
            Dt_SearchDepartment = dt_department.Copy
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

        '''''''''''''tO FILL THE DATA GRID DESIGNATION
        Try

            Using ObjFillDesignation As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_DESIGNATION", strDbType, intGlobalUserID)
                Dt_Designation = ObjFillDesignation.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            Me.dgv_Designation.DataSource = Nothing
            Me.dgv_Designation.DataSource = Dt_Designation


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
            Call ShowErrorMessage(ex)
        End Try

        ''''''''''''Grade GRID''''''''''''
        Try
            ' The grade, shift group and shift lookups pass 1 as the last constructor argument,
            ' where the other lookups pass intGlobalUserID.
            Using ObjFillGrade As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_GRADE", strDbType, 1)
                Dt_Grade = ObjFillGrade.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            Me.dgv_Grade.DataSource = Nothing
            Me.dgv_Grade.DataSource = Dt_Grade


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
            Call ShowErrorMessage(ex)
        End Try

        '''''''''''''tO FILL THE DATA GRID SHIFT GROUP dgv_DATA TABLE
        Try
            ' Creating an empty table first means that if the load below throws, Dt_ShiftGroup
            ' holds an empty table instead of the previous data.
            Dt_ShiftGroup = New DataTable
            Using ObjFillDesignation As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFTGROUP", strDbType, 1)
                Dt_ShiftGroup = ObjFillDesignation.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            Me.dgv_ShiftGroup.DataSource = Nothing
            Me.dgv_ShiftGroup.DataSource = Dt_ShiftGroup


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
            Call ShowErrorMessage(ex)
        End Try


        '''''''''''''tO FILL THE DATA GRID SHIFT 
        Try
            Dt_ShiftMst = New DataTable
            Using ObjFillDept As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_SHIFT", strDbType, 1)
                Dt_ShiftMst = ObjFillDept.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            Me.dgv_Shift.DataSource = Nothing
            Me.dgv_Shift.DataSource = Dt_ShiftMst


            Me.dgv_Shift.CreateCheckBox("chk", "", 30, False, True, False, False)
            ' The shift grid shows the shift's name, start, end and group columns, and keeps id
            ' and grp_id alongside them.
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
            Call ShowErrorMessage(ex)
        End Try

        Try
            Dt_EmpGrp = New DataTable
            Using ObjFillDept As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_EMPGRP", strDbType, intGlobalUserID)
                Dt_EmpGrp = ObjFillDept.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            Me.dgv_EmpGrp.DataSource = Dt_EmpGrp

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
            Call ShowErrorMessage(ex)
        End Try

        Try
            Dt_PayGrp = New DataTable
            Using ObjFillDept As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_PAYGRP", strDbType, intGlobalUserID)
                Dt_PayGrp = ObjFillDept.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            Me.dgv_PayGrp.DataSource = Dt_PayGrp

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
            Call ShowErrorMessage(ex)
        End Try
        Try
            ' The employee category table is only fetched here; this method binds it to no
            ' control.
            Dt_EmpGroup = New DataTable
            Using ObjData As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDbType, intGlobalUserID)
                Dt_EmpGroup = ObjData.GetMaster(0, strDbType).Tables("Master_info")
            End Using

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the employee grid from the "REP_EMP_LIST" lookup, keeps only rows whose branch_id
    ''' appears in dt_Branch, puts the "chk" column first, and resets the checkbox counters for the
    ''' new rows.
    ''' </summary>
    Private Sub Fill_GridEmployee()
        Try
            ' Single quotes are doubled for the DataTable.Select expression, so a name such as
            ' O'Neil is searched as 'O''Neil'. A name that matches no row sets intBranchID to 0.
            Dim dr_branch() As DataRow = dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If dr_branch.Length > 0 Then
                intBranchID = dr_branch(0)("id")
            Else
                intBranchID = 0
            End If
            Using ObjData As New BCLWorkforce.BCLCommonMaster(G_ConString, "REP_EMP_LIST", strDbType, intGlobalUserID)
                Dt_EmpList = ObjData.GetMaster(104, strDbType).Tables("Master_info")
            End Using


            strBranchID = New System.Text.StringBuilder

            ' The id list is built from every row of dt_Branch, not from intBranchID.
            For intRow = 0 To dt_Branch.Rows.Count - 1
                intrec = IIf(IsDBNull(dt_Branch.Rows(intRow)("id").ToString), 0, dt_Branch.Rows(intRow)("id").ToString)


                ' Rows whose id compares equal to Nothing are not appended. For a numeric intrec,
                ' that is an id of 0, such as the "All" row.
                If Not intrec = Nothing Then
                    strBranchID.Append(dt_Branch.Rows(intRow)("id").ToString & ",")
                End If
            Next

            ' If no id was collected, "0," is used so the filter never becomes the invalid
            ' expression "branch_id in ()".
            If strBranchID.Length = 0 Then
                strBranchID.Append(0 & ",")

            End If

            ' Mid drops the trailing comma. For example, ids 3 and 5 give "3,5," and then the
            ' filter "branch_id in (3,5)".
            Dt_EmpList.DefaultView.RowFilter = "branch_id in (" & Mid(strBranchID.ToString, 1, strBranchID.Length - 1) & ") "
            ' ToTable turns the filtered view into a new table, so Dt_EmpList keeps only the
            ' matching rows and no longer depends on the view's filter.
            Dt_EmpList = Dt_EmpList.DefaultView.ToTable

            Me.dgv_EmpList.DataSource = Nothing
            ' Moving "chk" to ordinal 0 before binding places the check column first. If the
            ' returned table has no "chk" column, this line throws and the catch reports the
            ' error.
            Dt_EmpList.Columns("chk").SetOrdinal(0)
            Me.dgv_EmpList.DataSource = Dt_EmpList
            Me.dgv_EmpList.GridDateFormat = "dd/MM/yyyy"


            Me.dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
            Me.dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            Me.dgv_EmpList.CreateTextBox("Card No", "Card No", 110, True, True)
            Me.dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            Me.dgv_EmpList.CreateTextBox("Father Name", "Father Name", 200, True, True)
            Me.dgv_EmpList.CreateTextBox("Birth Date", "Birth Date", 80, True, True)
            Me.dgv_EmpList.CreateTextBox("Joining Date", "Joining Date", 95, True, True)
            Me.dgv_EmpList.CreateTextBox("Employment Type", "Employment Type", 120, True, False)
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


            Me.dgv_EmpList.MultiSelect = False
            Me.dgv_EmpList.AllowUserToResizeRows = False
            Me.dgv_EmpList.ColumnHeadersHeight = 24
            Me.dgv_EmpList.Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill


            ' A frozen "chk" column stays visible while the wide employee grid scrolls sideways.
            Me.dgv_EmpList.Columns("chk").Frozen = True
            ' The search copy is taken after filtering, so it holds only employees of the listed
            ' branches.
            Dt_SearchEmpList = Dt_EmpList.Copy

            ' The total comes from the rows the grid shows right after binding. The checked count
            ' restarts at 0 for the new data set.
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the filter and grouping combos with fixed options and selects the first of each. It
    ''' then loads the PT list from the "SELECT_PT" lookup into ddl_pt_type, pairing the "pt_name"
    ''' and "id" columns.
    ''' </summary>
    Private Sub Fill_comboBox()
        Try
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Month Wise")
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.SelectedIndex = 0

            ddl_GroupBy.Items.Clear()
            ddl_GroupBy.Items.Add("Group by Location")
            ddl_GroupBy.Items.Add("Group by Department")
            ddl_GroupBy.Items.Add("Group by Designation")
            ddl_GroupBy.Items.Add("Without Grouping")
            ddl_GroupBy.SelectedIndex = 0

            Using ObjptFill As New BCLWorkforce.BCLCommonMaster(G_ConString, "SELECT_PT", strDbType, intGlobalUserID)
                Dt_ptname = ObjptFill.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' Unlike the branch list, the PT list gets no "All" row. The first entry is selected
            ' only when the lookup returned at least one row.
            SortTable(Dt_ptname, "id")
            ddl_pt_type.SelectedIndex = -1
            ddl_pt_type.Items.Clear()
            ddl_pt_type.LoadingType = CustomComboBox.CaricamentoCombo.DatiSQL
            ddl_pt_type.SourceDataString = New String(1) {"pt_name", "id"}
            ddl_pt_type.SourceDataTable = Dt_ptname
            If Dt_ptname.Rows.Count > 0 Then
                ddl_pt_type.SelectedIndex = 0
            End If

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

End Class
