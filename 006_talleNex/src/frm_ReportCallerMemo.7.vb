' Loads the filter master lists (companies, branches, departments, designations, grades, shift
' groups, shifts, employee groups, pay groups and employee categories) through BCLCommonMaster,
' binds most of them to checkbox grids and keeps a copied table of each for searching. The
' employee group and pay group handlers push each checkbox change into the bound table at once and
' then call Filter_EmployeeList, so the employee list follows the ticked rows. Every handler that
' reacts to a checkbox or cell first checks blnLoad and returns while it is True, so loading and
' binding do not trigger filtering. strFieldNm is one field shared by all grids.
Imports BCLWorkforce
Partial Public Class frm_ReportCallerMemo
    Inherits Form

    ''' <summary>
    ''' Each master is loaded in its own Try, so one failed query shows its error and the later
    ''' lists still load. The exception is the shift block: the employee group, pay group and
    ''' category loads sit inside it, so if the shift load throws, those three are skipped.
    ''' </summary>
    Private Sub Fill_AllGrid()
        Try
            Using Dal As New BCLCommonMaster(G_ConString, "SELECT_COMPANY", strDbType, intGlobalUserID)
                Dt_Company = Dal.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            ' Clearing DataSource before rebinding makes the grid drop its old binding and
            ' generated columns, so a repeated call builds the grid again from the new table.
            dgv_Company.DataSource = Nothing
            dgv_Company.DataSource = Dt_Company
            ' Checkbox column "chk" goes first. The handlers below test for a checkbox cell to
            ' tell a tick from a move into a text column.
            dgv_Company.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Company.CreateTextBox("company_nm", "Company Name", 100, True, True)
            dgv_Company.CreateTextBox("id", "id", 0, True, False)

            dgv_Company.Columns("company_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Company.MultiSelect = False
            dgv_Company.AllowUserToResizeRows = False
            dgv_Company.ColumnHeadersHeight = 24

            ' The copy is a separate table with the same rows. Later ticks made through the grid
            ' change Dt_Company but not Dt_SearchCompany, and both are handed to the search
            ' routine.
            Dt_SearchCompany = Dt_Company.Copy

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Using Dal As New BCLCommonMaster(G_ConString, "SELECT_BRANCH", strDbType, intGlobalUserID)
                Dt_Branch = Dal.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' Adds a synthetic "All" row with id 0 before binding, so the branch combo offers a
            ' no-branch-filter choice alongside the real branches.
            Dim _Dr As DataRow
            _Dr = Dt_Branch.NewRow()
            _Dr("id") = 0
            _Dr("name") = "All"
            Dt_Branch.Rows.Add(_Dr)
            ' Sorting on id puts the id-0 "All" row ahead of any branch with a larger id.
            ' Selecting index 0 below then picks it as the default.
            SortTable(Dt_Branch, "id")

            ' The selection is reset and the old items are removed before the source table is
            ' swapped, so entries from an earlier load do not remain in the combo.
            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_Branch.SourceDataString = {"name", "id"}
            ddl_Branch.SourceDataTable = Dt_Branch

            ' The "All" row was just added, so the count is at least one here and the first row is
            ' always selected.
            If Dt_Branch.Rows.Count > 0 Then
                ddl_Branch.SelectedIndex = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            Using Dal As New BCLCommonMaster(G_ConString, "SELECT_DEPARTMENT", strDbType, intGlobalUserID)
                Dt_Department = Dal.GetMaster(0, strDbType).Tables("Master_info")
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
            Using Dal As New BCLCommonMaster(G_ConString, "SELECT_DESIGNATION", strDbType, intGlobalUserID)
                Dt_Designation = Dal.GetMaster(0, strDbType).Tables("Master_info")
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
            ' Grade, shift group and shift are loaded with the literal user id 1 rather than
            ' intGlobalUserID.
            Using Dal As New BCLCommonMaster(G_ConString, "SELECT_GRADE", strDbType, 1)
                Dt_Grade = Dal.GetMaster(0, strDbType).Tables("Master_info")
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
            ' The empty table is assigned before the query. If GetMaster throws, Dt_ShiftGroup is
            ' left as an empty table, not the table from an earlier load.
            Dt_ShiftGroup = New DataTable
            Using Dal As New BCLCommonMaster(G_ConString, "SELECT_SHIFTGROUP", strDbType, 1)
                Dt_ShiftGroup = Dal.GetMaster(0, strDbType).Tables("Master_info")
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
            Using Dal As New BCLCommonMaster(G_ConString, "SELECT_SHIFT", strDbType, 1)
                Dt_ShiftMst = Dal.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            dgv_Shift.DataSource = Nothing
            dgv_Shift.DataSource = Dt_ShiftMst
            dgv_Shift.CreateCheckBox("chk", "", 30, False, True, False, False)
            ' The shift grid has more visible columns than the other grids, so the fill column is
            ' shift_group, which takes the remaining width. Name and times keep fixed widths.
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


            Try
                Dt_EmpGrp = New DataTable
                Using Dal As New BCLCommonMaster(G_ConString, "SELECT_EMPGRP", strDbType, intGlobalUserID)
                    Dt_EmpGrp = Dal.GetMaster(0, strDbType).Tables("Master_info")
                End Using

                ' Unlike the earlier grids, this binding is not cleared to Nothing first.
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
                Using Dal As New BCLCommonMaster(G_ConString, "SELECT_PAYGRP", strDbType, intGlobalUserID)
                    Dt_PayGrp = Dal.GetMaster(0, strDbType).Tables("Master_info")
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

            ' This category table is only loaded here and is not bound to any grid in this method.
            Dt_EmpGroup = New DataTable
            Using Dal As New BCLCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDbType, intGlobalUserID)
                Dt_EmpGroup = Dal.GetMaster(0, strDbType).Tables("Master_info")
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' TabPage has no working Visible switch, so the filter tabs are hidden by removing all pages
    ''' and re-adding the wanted ones. Re-adding in a fixed order keeps the tab sequence stable
    ''' whichever way the box is toggled. Unchecked leaves only the main and employee tabs.
    ''' </summary>
    Private Sub chk_AllTabs_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AllTabs.CheckedChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If chk_AllTabs.Checked = True Then
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Main)
                TC_Filteration.TabPages.Add(tp_Company)
                TC_Filteration.TabPages.Add(tp_Department)
                TC_Filteration.TabPages.Add(tp_Designation)
                TC_Filteration.TabPages.Add(tp_Grade)
                TC_Filteration.TabPages.Add(tp_Shift)
                TC_Filteration.TabPages.Add(tp_EmpGrp)
                TC_Filteration.TabPages.Add(tp_PayGrp)
                TC_Filteration.TabPages.Add(tp_Employee)
            Else
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Main)
                TC_Filteration.TabPages.Add(tp_Employee)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Records the column the user moved into, for use as the search field, and shows that column's
    ''' header in the search label.
    ''' </summary>
    Private Sub dgv_EmpGrp_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellEnter
        Try
            If blnLoad = True Then
                Exit Sub
            End If

            ' Remembers the entered column; each search box filters on its own grid's current column,
            ' and on strFieldNm only when that grid has none.
            strFieldNm = dgv_EmpGrp.Columns(e.ColumnIndex).Name
            ' Because strFieldNm is shared, it holds the column of whichever grid was entered
            ' last, which may not be this one when another grid's search box is typed into.
            lbl_SearchEmpGrp.Text = "Search " & dgv_EmpGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A checkbox cell keeps its new value in an uncommitted edit until the cell loses focus.
    ''' Committing here writes the tick into the bound row at once, so Filter_EmployeeList sees it
    ''' on the same click.
    ''' </summary>
    Private Sub dgv_EmpGrp_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_EmpGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If

            If TypeOf dgv_EmpGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                ' The commit raises CellValueChanged, whose handler also commits and calls
                ' Filter_EmployeeList, so one click can run the filter from both handlers.
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes each key typed on the grid, together with this grid's search box, to
    ''' Data_Grid_KeyPress. This is not guarded by blnLoad.
    ''' </summary>
    Private Sub dgv_EmpGrp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgv_EmpGrp.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchEmpGrp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles value changes reported after a commit, including ones from code. The check for a
    ''' checkbox cell looks at the current cell, not at e.ColumnIndex.
    ''' </summary>
    Private Sub dgv_EmpGrp_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellValueChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If

            If TypeOf dgv_EmpGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same role as the employee group CellEnter: overwrites the shared strFieldNm with the pay
    ''' group column name and updates the pay group search label.
    ''' </summary>
    Private Sub dgv_PayGrp_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_PayGrp.CellEnter
        Try
            If blnLoad = True Then
                Exit Sub
            End If

            strFieldNm = dgv_PayGrp.Columns(e.ColumnIndex).Name
            lbl_SearchPayGrp.Text = "Search " & dgv_PayGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the employee group CellValueChanged handler for the pay group grid.
    ''' </summary>
    Private Sub dgv_PayGrp_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_PayGrp.CellValueChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If

            If TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the employee group dirty-state handler: the tick is committed at once so
    ''' Filter_EmployeeList sees it on the same click.
    ''' </summary>
    Private Sub dgv_PayGrp_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_PayGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If

            If TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the typed key to Data_Grid_KeyPress together with the pay group search box.
    ''' </summary>
    Private Sub dgv_PayGrp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgv_PayGrp.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchPayGrp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Emptying the box raises TextChanged when it held text, which reruns the search with empty
    ''' text.
    ''' </summary>
    Private Sub btn_ClearEmpGrp_Click(sender As Object, e As EventArgs) Handles btn_ClearEmpGrp.Click
        txt_SearchEmpGrp.Text = String.Empty
    End Sub

    Private Sub btn_ClearPayGrp_Click(sender As Object, e As EventArgs) Handles btn_ClearPayGrp.Click
        txt_SearchPayGrp.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Receives the live table, the grid, the shared strFieldNm, the search box and the copied
    ''' table made in Fill_AllGrid. This handler has no blnLoad guard.
    ''' </summary>
    Private Sub txt_SearchPayGrp_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchPayGrp.TextChanged
        Try
            ' The search uses the pay group grid's current column.
            Search_Master_TextChanged(Dt_PayGrp, dgv_PayGrp, strFieldNm, txt_SearchPayGrp, Dt_SearchPayGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same call as the pay group search, with the employee group table, grid, box and copy.
    ''' </summary>
    Private Sub txt_SearchEmpGrp_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchEmpGrp.TextChanged
        Try
            Search_Master_TextChanged(Dt_EmpGrp, dgv_EmpGrp, strFieldNm, txt_SearchEmpGrp, Dt_SearchEmpGrp)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes 1 or 0 into "chk" on every grid row, then filters once after the loop. Row count has
    ''' no new-row placeholder because AllowUserToAddRows is False for this grid. If a search has
    ''' reduced the grid, only the rows it shows are set.
    ''' </summary>
    Private Sub chk_AllEmpGrp_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AllEmpGrp.CheckedChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If

            If chk_AllEmpGrp.Checked = True Then
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Pay group counterpart of the employee group select-all: it sets "chk" on every shown row,
    ''' then calls Filter_EmployeeList once.
    ''' </summary>
    Private Sub chk_AllPayGrp_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AllPayGrp.CheckedChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If

            If chk_AllPayGrp.Checked = True Then
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp.Item("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
