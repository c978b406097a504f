' Fills the employee grid for the transfer report and refilters it when the branch, company,
' department or designation selection changes. Fill_GridEmployee loads employees through
' BCLCommonMaster and keeps only those whose branch appears in Dt_Branch. It then rebinds
' dgv_EmpList, stores a copy in Dt_SearchEmpList and resets the checkbox counters. Each event
' handler does nothing while blnLoad is True and otherwise calls Filter_EmployeeList, so selection
' changes made during loading never trigger a refilter.
Imports BCLWorkforce
Imports System.Text

Partial Public Class frm_EmpTransferReport
    Inherits System.Windows.Forms.Form

#Region " Variable Declaration "

    'Global Checkbox handling

#End Region

#Region " Methods "

    ''' <summary>
    ''' Rebuilds the grid from scratch, overwriting the shared fields Dt_EmpList, Dt_SearchEmpList,
    ''' intBranchID and the checkbox counters on each call.
    ''' </summary>
    Private Sub Fill_GridEmployee()
        Try
            Dim DR() As DataRow
            ' Doubling single quotes keeps a branch name such as O'Neil valid inside the
            ' DataTable.Select expression.
            DR = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If DR.Length > 0 Then
                intBranchID = DR(0).Item("id")
            Else
                ' Text that matches no branch sets intBranchID to 0 rather than leaving the
                ' previous branch's id.
                intBranchID = 0
            End If

            Using objMaster As New BCLCommonMaster(G_ConString, "REP_EMP_LIST", strDbType, intGlobalUserID)
                ' The Using block disposes the master object once the Master_info table has been
                ' taken from it.
                Dt_EmpList = objMaster.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            strBranchID = New StringBuilder

            ' Every row of Dt_Branch contributes to the list, not only the selected branch, and
            ' ids equal to 0 are skipped.
            For intRow = 0 To Dt_Branch.Rows.Count - 1
                intRec = IIf(IsDBNull(Dt_Branch.Rows(intRow).Item("id").ToString), 0, Dt_Branch.Rows(intRow).Item("id").ToString)
                If intRec <> 0 Then
                    strBranchID.Append(Dt_Branch.Rows(intRow).Item("id").ToString & ",")
                End If
            Next

            ' Without this fallback the IN list would be empty and the filter expression would not
            ' parse; appending 0 keeps it well-formed.
            If strBranchID.Length = 0 Then
                strBranchID.Append(0 & ",")
            End If

            ' Mid drops the trailing comma: ids 3 and 7 build "3,7,", which becomes "branch_id in
            ' (3,7) ".
            Dt_EmpList.DefaultView.RowFilter = "branch_id in (" & Mid(strBranchID.ToString(), 1, strBranchID.Length - 1) & ") "
            ' ToTable copies only the rows that pass the filter, so later code works on a table
            ' without the excluded employees rather than on a view over the full list.
            Dt_EmpList = Dt_EmpList.DefaultView.ToTable

            ' Unbinding first lets chk move to position 0 before the table is bound again, so the
            ' grid picks up the new column order.
            dgv_EmpList.DataSource = Nothing
            Dt_EmpList.Columns("chk").SetOrdinal(0)
            dgv_EmpList.DataSource = Dt_EmpList
            dgv_EmpList.GridDateFormat = "dd/MM/yyyy"

            ' Create CheckBox Column.
            dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)

            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 110, True, True)
            dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Father Name", "Father Name", 200, True, True)
            dgv_EmpList.CreateTextBox("Birth Date", "Birth Date", 80, True, True)
            dgv_EmpList.CreateTextBox("Joining Date", "Joining Date", 95, True, True)
            dgv_EmpList.CreateTextBox("Employment Type", "Employment Type", 120, True, False)
            ' The columns from employee_id onward are given width 0, which keeps the ids and raw
            ' dates alongside the visible fields.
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
            ' Fill makes the name column take up whatever width the other columns leave.
            dgv_EmpList.Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ' Freezing keeps the checkbox column in view while the user scrolls horizontally.
            dgv_EmpList.Columns("chk").Frozen = True
            ' The snapshot is a separate copy of the filtered rows, independent of the table bound
            ' to the grid.
            Dt_SearchEmpList = Dt_EmpList.Copy
            'Global Checkbox handling
            TotalCheckBoxes = dgv_EmpList.RowCount
            ' RowCount is read after binding, so the total matches the newly filtered rows, and
            ' the checked count restarts at 0.
            TotalCheckedCheckBoxes = 0
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Events "

    Private Sub ddl_Branch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Branch.SelectedIndexChanged
        Try
            ' Selection changes made while the form is still loading are ignored here.
            If blnLoad = True Then Exit Sub
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Company_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            ' Only checkbox cells trigger refiltering, and edits to any other column are ignored.
            If TypeOf Me.dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Committing on the dirty state applies a tick right away instead of waiting for the cell to
    ''' lose focus, and that commit in turn raises CellValueChanged.
    ''' </summary>
    Private Sub dgv_Company_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Company.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf Me.dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same commit-then-refilter step as for the company grid, applied to departments.
    ''' </summary>
    Private Sub dgv_Department_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf Me.dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reached after a committed checkbox change in the department grid, which refilters the
    ''' employee list again.
    ''' </summary>
    Private Sub dgv_Department_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf Me.dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Designation checkboxes refilter the employee list in the same way as the company and
    ''' department grids.
    ''' </summary>
    Private Sub dgv_Designation_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf Me.dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Committing here makes a designation tick take effect without the user leaving the cell.
    ''' </summary>
    Private Sub dgv_Designation_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Designation.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf Me.dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

End Class
