' Loads the master lists for this leave report form into selection grids and a branch combo box,
' builds an employee grid filtered by the chosen branch, and keeps a header "select all" checkbox
' in step with the row checkboxes of that employee grid. Fill_AllGrid must run before
' Fill_GridEmployee, because the employee load reads Dt_Branch and the branch combo that
' Fill_AllGrid fills. The header checkbox and the row checkboxes share two counters,
' TotalCheckBoxes and TotalCheckedCheckBoxes. Fill_GridEmployee resets these counters on each
' reload. HeaderCheckBoxClick moves them to all or none, and RowCheckBoxClick moves them by one.
Imports BCLWorkforce

Partial Public Class frmLeaveReportCaller
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Commits a checkbox edit as soon as the cell turns dirty, so the cell's value changes on the
    ''' click itself rather than when focus leaves the cell. Other cell types keep the normal edit
    ''' cycle.
    ''' </summary>
    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        If TypeOf (dgv_EmpList.CurrentCell) Is DataGridViewCheckBoxCell Then
            dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' Mouse clicks and the Space key both go through HeaderCheckBoxClick, which reads the header
    ''' checkbox's Checked state at that moment.
    ''' </summary>
    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        Call HeaderCheckBoxClick(DirectCast(sender, CheckBox))
    End Sub

    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Space Then
            Call HeaderCheckBoxClick(DirectCast(sender, CheckBox))
        End If
    End Sub

    ''' <summary>
    ''' Acts only on the header cell (row -1) of column 0, the column that Fill_GridEmployee places
    ''' "chk" in. Because the checkbox is moved on every header repaint, it follows scrolling and
    ''' column resizing. The Nothing test skips paints that happen before HeaderCheckBox exists.
    ''' </summary>
    Private Sub dgvSelectAll_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles dgv_EmpList.CellPainting
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 AndAlso HeaderCheckBox IsNot Nothing Then
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Centres HeaderCheckBox inside the displayed rectangle of the given cell, counting clipped
    ''' parts, and adds a 1-pixel offset on each axis.
    ''' </summary>
    Private Sub ResetHeaderCheckBoxLocation(ColumnIndex As Integer, RowIndex As Integer)
        Dim oRectangle As Rectangle = dgv_EmpList.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)
        Dim oPoint As New Point()

        ' Uses integer division. For example, a cell at X=0 and 30 wide holding a 15-wide checkbox
        ' gives 0 + 15\2 + 1 = 8, and a 24-high header with a 15-high checkbox gives Y = 4 + 1 =
        ' 5.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1
        HeaderCheckBox.Location = oPoint
    End Sub

    ''' <summary>
    ''' Copies the header checkbox state into every row's "chk" cell, then sets the checked counter
    ''' to all or none to match. The flag is True only while the rows are being written.
    ''' </summary>
    Private Sub HeaderCheckBoxClick(HCheckBox As CheckBox)
        IsHeaderCheckBoxClicked = True

        For Each Row As DataGridViewRow In dgv_EmpList.Rows
            ' Assumes every row has a "chk" cell of checkbox type. If the column is missing, the
            ' cast or lookup throws.
            DirectCast(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next

        ' Reloads the value of the cell currently being edited from the cell itself, so a checkbox
        ' that is mid-edit shows the value just written and not its stale edit value.
        dgv_EmpList.RefreshEdit()
        ' IIf evaluates both branches and returns Object. The result is converted back to the
        ' counter's type, so it is TotalCheckBoxes when checked and 0 when not.
        TotalCheckedCheckBoxes = IIf(HCheckBox.Checked, TotalCheckBoxes, 0)
        IsHeaderCheckBoxClicked = False
    End Sub

    ''' <summary>
    ''' Updates the checked counter for one row checkbox and then sets the header checkbox from it.
    ''' A Nothing cell is ignored.
    ''' </summary>
    Private Sub RowCheckBoxClick(RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox IsNot Nothing Then
            ' DBNull counts as unchecked. A Boolean True converts to -1 in Visual Basic, so the
            ' test below uses <> 0 and not = 1.
            Dim Chk As Integer = IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value)

            ' The bounds keep the counter within 0..TotalCheckBoxes, so repeated events cannot
            ' push it out of range.
            If Chk <> 0 AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
                TotalCheckedCheckBoxes += 1
            ElseIf Chk = 0 AndAlso TotalCheckedCheckBoxes > 0 Then
                TotalCheckedCheckBoxes -= 1
            End If

            ' For example, with 3 rows and 2 already checked, checking the third makes the counter
            ' 3, which equals the total, so the header becomes checked. Unchecking any row drops
            ' it to 2 and clears the header.
            If TotalCheckedCheckBoxes < TotalCheckBoxes Then
                HeaderCheckBox.Checked = False
            ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
                HeaderCheckBox.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each master list loads in its own Try block. A failure in one list shows an error and the
    ''' method continues with the next list, so some grids can be filled while others stay empty.
    ''' </summary>
    Private Sub Fill_AllGrid()
        Try
            Using ObjData As New BCLCommonMaster(G_ConString, "SELECT_COMPANY", strDbType, intGlobalUserID)
                ' GetMaster returns a DataSet; each list is read from its "Master_info" table.
                Dt_Company = ObjData.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' Clearing DataSource first drops the old binding, so a reload rebinds from scratch.
            dgv_Company.DataSource = Nothing
            dgv_Company.DataSource = Dt_Company

            dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Company.CreateTextBox("company_nm", "Company Name", 100, True, True)
            ' The id column is created with width 0, so the row key stays in the grid without
            ' taking up space.
            dgv_Company.CreateTextBox("id", "id", 0, True, False)

            dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Company.MultiSelect = False
            dgv_Company.AllowUserToResizeRows = False
            dgv_Company.ColumnHeadersHeight = 24
            ' Keeps a separate copy of the loaded rows alongside the bound table; later edits to
            ' the grid's table do not change it.
            Dt_SearchCompany = Dt_Company.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Using ObjData As New BCLCommonMaster(G_ConString, "SELECT_BRANCH", strDbType, intGlobalUserID)
                Dt_Branch = ObjData.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            ' Adds an "All" row with id 0 before sorting by id. Fill_GridEmployee reads id 0 as
            ' "no branch filter".
            Dim NewRow As DataRow = Dt_Branch.NewRow()
            NewRow.Item("id") = 0
            NewRow.Item("name") = "All"
            Dt_Branch.Rows.Add(NewRow)
            SortTable(Dt_Branch, "id")

            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            ' Load order and the name/id column pair are set before SourceDataTable is assigned,
            ' which is the order this combo is fed in.
            ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.DaValoreInOrdineDecrescente
            ddl_Branch.SourceDataString = New String() {"name", "id"}
            ddl_Branch.SourceDataTable = Dt_Branch

            ' Selects the first item whenever the table has rows. The "All" row added above means
            ' it always has at least one.
            If Dt_Branch.Rows.Count > 0 Then
                ddl_Branch.SelectedIndex = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Using ObjData As New BCLCommonMaster(G_ConString, "SELECT_DEPARTMENT", strDbType, intGlobalUserID)
                Dt_Department = ObjData.GetMaster(0, strDbType).Tables("Master_info")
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

            Dt_SearchDepartment = Dt_Department.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Using ObjData As New BCLCommonMaster(G_ConString, "SELECT_DESIGNATION", strDbType, intGlobalUserID)
                Dt_Designation = ObjData.GetMaster(0, strDbType).Tables("Master_info")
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
            ' The grade, shift group and shift lists pass 1 as the user id, while the other lists
            ' pass intGlobalUserID.
            Using ObjData As New BCLCommonMaster(G_ConString, "SELECT_GRADE", strDbType, 1)
                Dt_Grade = ObjData.GetMaster(0, strDbType).Tables("Master_info")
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
            Dt_ShiftGroup = New DataTable
            Using ObjData As New BCLCommonMaster(G_ConString, "SELECT_SHIFTGROUP", strDbType, 1)
                Dt_ShiftGroup = ObjData.GetMaster(0, strDbType).Tables("Master_info")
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
            Using ObjData As New BCLCommonMaster(G_ConString, "SELECT_SHIFT", strDbType, 1)
                Dt_ShiftMst = ObjData.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Shift.DataSource = Nothing
            dgv_Shift.DataSource = Dt_ShiftMst
            dgv_Shift.CreateCheckBox("chk", "", 30, False, True, False, False)
            ' Unlike the other grids, the shift grid shows start time, end time and group, and
            ' keeps both the shift id and the group id as zero-width columns.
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
            Using ObjData As New BCLCommonMaster(G_ConString, "SELECT_EMPGRP", strDbType, intGlobalUserID)
                Dt_EmpGrp = ObjData.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' The employee group and pay group grids are bound without first clearing DataSource.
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
            Using ObjData As New BCLCommonMaster(G_ConString, "SELECT_PAYGRP", strDbType, intGlobalUserID)
                Dt_PayGrp = ObjData.GetMaster(0, strDbType).Tables("Master_info")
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

        Try
            Dt_EmpGroup = New DataTable
            ' The category table is only loaded here and is not bound to any control in this
            ' method.
            Using ObjData As New BCLCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDbType, intGlobalUserID)
                Dt_EmpGroup = ObjData.GetMaster(0, strDbType).Tables("Master_info")
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the employee list, keeps only employees of the branch chosen in the combo (or of
    ''' every real branch for "All"), binds the result with the checkbox column first, and resets
    ''' the selection counters.
    ''' </summary>
    Private Sub Fill_GridEmployee()
        Dim oRow() As DataRow
        Try
            ' Finds the branch by its displayed name, with single quotes doubled so the
            ' DataTable.Select expression stays valid. If no row matches, the branch id becomes 0,
            ' the same as "All".
            oRow = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If oRow.Length > 0 Then
                intBranchID = oRow(0).Item("id")
            Else
                intBranchID = 0
            End If
            Using ObjData As New BCLCommonMaster(G_ConString, "REP_EMP_LIST", strDbType, intGlobalUserID)
                Dt_EmpList = ObjData.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            strBranchID = New System.Text.StringBuilder

            With Me
                ' Uses the form fields intRow and intRec as the loop index and current id. It
                ' skips the id 0 "All" row and keeps every other branch when the id is 0, or only
                ' the matching branch otherwise.
                For .intRow = 0 To Dt_Branch.Rows.Count - 1
                    .intRec = IIf(IsDBNull(Dt_Branch.Rows(.intRow).Item("id").ToString()) = True, 0, Dt_Branch.Rows(.intRow).Item("id").ToString())
                    If .intRec <> 0 AndAlso (intBranchID = 0 OrElse .intRec = intBranchID) Then
                        strBranchID.Append(Dt_Branch.Rows(.intRow).Item("id").ToString() & ",")
                    End If
                Next
                ' If no id was collected, 0 is added so the IN list is never empty and the filter
                ' expression still parses.
                If (strBranchID.Length = 0) Then
                    strBranchID.Append(0 & ",")
                End If
            End With

            ' Mid removes the trailing comma. For example, with branch ids 0, 3 and 5 and "All"
            ' chosen, the builder holds "3,5," and the filter becomes "branch_id in (3,5) ".
            Dt_EmpList.DefaultView.RowFilter = "branch_id in (" & Mid(strBranchID.ToString(), 1, strBranchID.Length - 1) & ") "
            ' ToTable turns the filtered view into a new table, so the grid and the search copy
            ' hold only the matching employees.
            Dt_EmpList = Dt_EmpList.DefaultView.ToTable


            dgv_EmpList.DataSource = Nothing
            ' Moves "chk" to the first column while the grid is unbound. The header checkbox is
            ' positioned over column 0, and HeaderCheckBoxClick and RowCheckBoxClick rely on this
            ' column. The query result must contain a "chk" column.
            Dt_EmpList.Columns("chk").SetOrdinal(0)
            dgv_EmpList.DataSource = Dt_EmpList


            ' Sets the date format before the columns are created, including the birth and joining
            ' date columns.
            dgv_EmpList.GridDateFormat = "dd/MM/yyyy"
            dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 110, True, True)
            dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Father Name", "Father Name", 200, True, True)
            dgv_EmpList.CreateTextBox("Birth Date", "Birth Date", 80, True, True)
            dgv_EmpList.CreateTextBox("Joining Date", "Joining Date", 95, True, True)
            dgv_EmpList.CreateTextBox("Employment Type", "Employment Type", 120, True, False)
            ' The id columns and helper columns below are given width 0. They remain in the row
            ' data without being shown at a usable width.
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
            ' Freezing the checkbox column keeps it, and the header checkbox above it, in view
            ' during horizontal scrolling.
            dgv_EmpList.Columns("chk").Frozen = True
            Dt_SearchEmpList = Dt_EmpList.Copy

            ' The counters restart on every reload, so RowCheckBoxClick counts against the new row
            ' set. A reload therefore forgets earlier selections.
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Any exception from closing the form or opening the home screen is shown through
    ''' ShowErrorMessage instead of being thrown.
    ''' </summary>
    Private Sub btn_Exit_Click(sender As System.Object, e As System.EventArgs) Handles btn_Exit.Click
        Try
            ' The form is closed before the home screen is shown. Nothing on this form may be
            ' used after this line.
            Me.Close()
            myStartupForm.MYHome()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
