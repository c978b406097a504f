' Event handlers for a report-selection form, where checkbox grids for branch, department,
' designation, grade, shift group and shift narrow an employee list. A tick is committed at once
' and Filter_EmployeeList rebuilds the list. Ticking a shift group also limits the shift grid to
' the group ids that Filter_EmployeeList gathers in strShiftGrpID. Each grid is paired with a
' search box: CellEnter stores the entered column in the shared strFieldNm, KeyPress hands typed
' keys to ModGeneral.Data_Grid_KeyPress with that box, and the box's TextChanged runs
' ModGeneral.Search_Master_TextChanged. While blnLoad is True, the handlers that test it return at
' once, so loading triggers no filtering. Choosing a report loads its template and resets the
' range allowed by both date pickers.
Imports BCLWorkforce
Imports System.Data.OleDb

Partial Public Class frm_CustomReport_Caller


    ''' <summary>
    ''' Works with the dirty-state handler below, and both commit a checkbox edit and refilter. A
    ''' grid checkbox value otherwise stays pending until the cell is left, so committing here makes
    ''' the employee list follow each tick. Cells that are not checkboxes are ignored.
    ''' </summary>
    Private Sub dgv_Branch_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellValueChanged
        Try
            ' Returns while the form is loading, because cell values set while the grids are
            ' filled raise this event too.
            If blnLoad = True Then Exit Sub
            ' The check uses CurrentCell, not e.ColumnIndex, so the type of the cell the user is
            ' on decides whether the list is refiltered.
            If TypeOf dgv_Branch.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Raised as soon as a checkbox is clicked, before focus leaves the cell. CommitEdit pushes the
    ''' pending value into the cell, which then raises CellValueChanged, so the value-changed
    ''' handler runs its own commit and filter after this one.
    ''' </summary>
    Private Sub dgv_Branch_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Branch.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Branch.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Department grid: the same commit-and-refilter steps as the branch grid, raised as soon as a
    ''' department tick makes the cell dirty.
    ''' </summary>
    Private Sub dgv_Department_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Refilters when a committed department value changes. This also runs after the dirty-state
    ''' handler's CommitEdit.
    ''' </summary>
    Private Sub dgv_Department_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Designation grid: a committed checkbox change reruns Filter_EmployeeList so the employee
    ''' list reflects the ticked designations.
    ''' </summary>
    Private Sub dgv_Designation_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Commits a designation tick straight away, so the value-changed handler and the filter see
    ''' the new value without waiting for focus to leave the cell.
    ''' </summary>
    Private Sub dgv_Designation_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Designation.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Grade grid: the same pattern, with the committed grade checkbox value driving a fresh
    ''' employee filter.
    ''' </summary>
    Private Sub dgv_Grade_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' A tick in the Grade grid is committed at once and the list refiltered.
    ''' </summary>
    Private Sub dgv_Grade_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Grade.CurrentCellDirtyStateChanged
        ' The Try block keeps a failure in the commit or the filter from leaving the event
        ' unhandled; ModGeneral.ShowErrorMessage reports it instead.
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Besides refiltering employees, this keeps the shift grid in step with the ticked shift
    ''' groups.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                ' Filter_EmployeeList must run first because it refills strShiftGrpID, which the
                ' row filter below reads.
                Call Filter_EmployeeList()
                ' The last character of strShiftGrpID is dropped before it goes into the IN list,
                ' so the value is expected to end in one separator. For example, "3,7," becomes
                ' "grp_id in (3,7)". It is empty when Filter_EmployeeList left early (no
                ' employees), and then stands for id 0.
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                ' The DefaultView row filter hides shifts outside the listed groups and leaves the
                ' rows of Dt_ShiftMst in place. Rebinding dgv_Shift to the view shows the narrowed
                ' list.
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString(), 1, strShiftGrpID.Length - 1) & ")"
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The same shift-group steps as the value-changed handler, raised when the tick first makes
    ''' the cell dirty.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_ShiftGroup.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_ShiftGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
                ' Keeps the length passed to Mid at zero or more. On an empty builder, Length - 1
                ' would be -1, and Mid rejects that with an ArgumentException.
                If strShiftGrpID.Length = 0 Then strShiftGrpID.Append(0 & ",")
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString(), 1, strShiftGrpID.Length - 1) & ")"
                ' Binding dgv_Shift to the filtered view means a later shift tick works only with
                ' shifts of the selected groups.
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shift grid: a committed shift tick reruns the employee filter, in the same way as the other
    ''' checkbox grids.
    ''' </summary>
    Private Sub dgv_Shift_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Commits the shift checkbox as soon as it is dirty, so the filter runs on the click itself.
    ''' </summary>
    Private Sub dgv_Shift_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Shift.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Setting the text to empty raises txt_Search's TextChanged, which reruns the employee search
    ''' with no text. If the box is already empty, no event is raised.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub

    Private Sub txt_SearchComp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchComp.TextChanged
        Try
            ' Dt_Company supplies the rows and Dt_SearchCompany holds the search result. Searches
            ' use the company grid's current column.
            ModGeneral.Search_Master_TextChanged(Dt_Company, dgv_Company, strFieldNm, txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Company_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' Remembers the entered column; each search box filters on its own grid's current column,
            ' and on strFieldNm only when that grid has none.
            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name
            ' The label names the column the next typed search will use, taken from the header
            ' text rather than the column's internal name.
            Lbl_SearchComp.Text = "Search " + dgv_Company.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the pressed key, as a one-character string, to ModGeneral.Data_Grid_KeyPress together
    ''' with the company search box.
    ''' </summary>
    Private Sub dgv_Company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress
        Try
            ModGeneral.Data_Grid_KeyPress(txt_SearchComp, CStr(e.KeyChar()))
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Branch search: the same call as the company search, with Dt_Branch as the source and
    ''' Dt_SearchBranch for the result.
    ''' </summary>
    Private Sub txt_SearchBranch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchBranch.TextChanged
        Try
            ModGeneral.Search_Master_TextChanged(Dt_Branch, dgv_Branch, strFieldNm, txt_SearchBranch, Dt_SearchBranch)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Branch_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' strFieldNm is one field shared by every grid, so the last cell entered in any grid
            ' sets it.
            strFieldNm = dgv_Branch.Columns(e.ColumnIndex).Name
            Lbl_SearchBranch.Text = "Search " + dgv_Branch.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Hands the typed key to ModGeneral.Data_Grid_KeyPress with the branch search box.
    ''' </summary>
    Private Sub dgv_Branch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Branch.KeyPress
        Try
            ModGeneral.Data_Grid_KeyPress(txt_SearchBranch, CStr(e.KeyChar()))
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchDept_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchDept.TextChanged
        Try

            ' Department search, using Dt_Department as the source and Dt_SearchDepartment for the
            ' result.
            ModGeneral.Search_Master_TextChanged(Dt_Department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub dgv_Department_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' Overwrites the shared strFieldNm with the entered department column and updates the
            ' matching search label.
            strFieldNm = dgv_Department.Columns(e.ColumnIndex).Name
            Lbl_SearchDept.Text = "Search " + dgv_Department.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Department_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Department.KeyPress
        Try
            ModGeneral.Data_Grid_KeyPress(txt_SearchDept, CStr(e.KeyChar()))
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchDesig_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchDesig.TextChanged
        Try
            ' Designation search, using Dt_Designation as the source and Dt_SearchDesignation for
            ' the result.
            ModGeneral.Search_Master_TextChanged(Dt_Designation, dgv_Designation, strFieldNm, txt_SearchDesig, Dt_SearchDesignation)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Designation.Columns(e.ColumnIndex).Name
            Lbl_SearchDesig.Text = "Search " + dgv_Designation.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try


    End Sub

    Private Sub dgv_Designation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Designation.KeyPress
        Try
            ModGeneral.Data_Grid_KeyPress(txt_SearchDesig, CStr(e.KeyChar()))
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchGrade_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchGrade.TextChanged
        Try
            ' Grade search, using Dt_Grade as the source and Dt_SearchGrade for the result.
            ModGeneral.Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNm, txt_SearchGrade, Dt_SearchGrade)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Grade.Columns(e.ColumnIndex).Name
            Lbl_SearchGrade.Text = "Search " + dgv_Grade.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Grade.KeyPress
        Try
            ModGeneral.Data_Grid_KeyPress(txt_SearchGrade, CStr(e.KeyChar()))
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchShiftGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            ' Shift-group search, using Dt_ShiftGroup as the source and Dt_SearchShiftGroup for
            ' the result.
            ModGeneral.Search_Master_TextChanged(Dt_ShiftGroup, dgv_ShiftGroup, strFieldNm, txt_SearchShiftGroup, Dt_SearchShiftGroup)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' Only strFieldNm changes here. Unlike the branch, department, designation and grade
            ' grids, no search label is updated.
            strFieldNm = dgv_ShiftGroup.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_ShiftGroup.KeyPress
        Try
            ModGeneral.Data_Grid_KeyPress(txt_SearchShiftGroup, CStr(e.KeyChar()))
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchShift_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchShift.TextChanged
        Try
            ' Searches Dt_ShiftMst, the table whose DefaultView the shift-group handlers filter
            ' and bind to dgv_Shift.
            ModGeneral.Search_Master_TextChanged(Dt_ShiftMst, dgv_Shift, strFieldNm, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' As with shift groups, only strFieldNm is updated and no label is changed.
            strFieldNm = dgv_Shift.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Shift.KeyPress
        Try
            ModGeneral.Data_Grid_KeyPress(txt_SearchShift, CStr(e.KeyChar()))
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub txt_Search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            ' When the employee grid has rows and the current cell is in the row header (column
            ' index -1), no search runs. The nested If means an empty grid skips this check and
            ' goes on to search.
            If dgv_EmpList.RowCount > 0 Then If dgv_EmpList.CurrentCell IsNot Nothing AndAlso dgv_EmpList.CurrentCell.ColumnIndex = -1 Then Exit Sub
            ' Filter_forSearch supplies the table to search. It is passed as both the source and
            ' the result table of the search call.
            Dim datSearch As DataTable = Filter_forSearch()
            ModGeneral.Search_Master_TextChanged(datSearch, dgv_EmpList, strFieldNm, txt_Search, datSearch)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' Entering an employee column sets strFieldNm and the search label, so a search typed
            ' next matches that column's name.
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " + dgv_EmpList.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub dgv_EmpList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try
            ' Hands the typed key to ModGeneral.Data_Grid_KeyPress with the employee search box.
            ModGeneral.Data_Grid_KeyPress(txt_Search, CStr(e.KeyChar()))
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub


    ''-------------------------------------------------------------------------------- Printing Module
    Private Sub dgv_PrintOption_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
            If blnLoad = True Then Exit Sub

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PrintOption_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            If blnAllChecked = True Then Exit Sub


        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Each clear button empties its own search box. The box's TextChanged then reruns that grid's
    ''' search with no text, unless the box was already empty.
    ''' </summary>
    Private Sub btn_ClearComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearComp.Click
        txt_SearchComp.Text = String.Empty
    End Sub
    Private Sub btn_ClearBranch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearBranch.Click
        txt_SearchBranch.Text = String.Empty

    End Sub
    Private Sub btn_ClarDept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClarDept.Click
        txt_SearchDept.Text = String.Empty

    End Sub
    Private Sub btn_ClearDesig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearDesig.Click
        txt_SearchDesig.Text = String.Empty

    End Sub
    Private Sub btn_ClearGrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearGrade.Click
        txt_SearchGrade.Text = String.Empty

    End Sub
    Private Sub btn_ClearShiftGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearShiftGroup.Click
        txt_SearchShiftGroup.Text = String.Empty

    End Sub
    Private Sub btn_ClearShift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearShift.Click
        txt_SearchShift.Text = String.Empty

    End Sub


    ''' <summary>
    ''' When checked, every filter tab is shown and all grids are refilled before the employee
    ''' filter runs. When unchecked, only the main and employee tabs remain and only the employee
    ''' grid is refilled.
    ''' </summary>
    Private Sub chk_AdvancedFilter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllTabs.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub

            If chk_AllTabs.Checked = True Then
                ' Clearing and re-adding the tabs sets a fixed tab order on each toggle. Removing
                ' a page from TabPages does not dispose it, so the tp_ fields can be added back
                ' with their controls intact.
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Main)
                TC_Filteration.TabPages.Add(tp_Company)
                TC_Filteration.TabPages.Add(tp_Department)
                TC_Filteration.TabPages.Add(tp_Designation)
                TC_Filteration.TabPages.Add(tp_Grade)
                TC_Filteration.TabPages.Add(tp_Shift)
                TC_Filteration.TabPages.Add(tp_Employee)
                ' Fill_AllGrid runs before Filter_EmployeeList, so the filter works on the freshly
                ' filled grids.
                Call Fill_AllGrid()
                Call Filter_EmployeeList()

            Else
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Main)
                TC_Filteration.TabPages.Add(tp_Employee)
                ' No call to Filter_EmployeeList follows here, so the employee grid shows whatever
                ' Fill_GridEmployee loads.
                Call Fill_GridEmployee()

            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub



    Private Sub ddl_Branch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Branch.SelectedIndexChanged
        Try
            If blnLoad = True Then Exit Sub
            ' A drop-down change is already committed when this event fires, so it refilters
            ' directly without the CommitEdit step used by the grids.
            Filter_EmployeeList()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' The chosen report sets the template, the Caller code and the date range the pickers allow.
    ''' blnRefresh is cleared at the end.
    ''' </summary>
    Private Sub ddl_Report_Name_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_Report_Name.SelectedIndexChanged
        If blnLoad = True Then Exit Sub
        ' Template_Combo receives the trimmed report name, and is called only when the combo has
        ' items.
        If ddl_Report_Name.Items.Count > 0 Then Template_Combo(ddl_Report_Name.Text.Trim)
        ' SelectedItem is cast to ListViewItem, and the name is compared in upper case, so any
        ' casing of ATTENDANCE sets Caller to 3. Other reports leave Caller at its current value.
        If CType(ddl_Report_Name.SelectedItem, ListViewItem).Text.ToUpper = "ATTENDANCE" Then Caller = 3
        ' The same Caller is passed to the BCLDevice constructor and to each GetMax_MinDate call.
        ' The Using block disposes the device after both lookups.
        Using objDevice As New BCLDevice(G_ConString, Caller, strDatabaseType)
            Min_Date = objDevice.GetMax_MinDate(Caller, "MIN", strDatabaseType)
            Max_Date = objDevice.GetMax_MinDate(Caller, "MAX", strDatabaseType)
            ' Both ends are moved to the first day of their month. For example, a minimum on the
            ' 17th becomes the 1st of that same month and year.
            Min_Date = New Date(Min_Date.Year, Min_Date.Month, 1)
            Max_Date = New Date(Max_Date.Year, Max_Date.Month, 1)
            ' Custom_Date then adjusts the snapped maximum with the "M" and "F" arguments, and its
            ' result becomes the upper limit of both pickers.
            Max_Date = Custom_Date(Max_Date, "M", "F")
            ' The new range is applied only when Min_Date is later than the CDate floor. Otherwise
            ' both pickers keep their current limits.
            If Min_Date.Date > CDate("01/01/1900") Then
                ' DateTimePicker raises an exception whenever MinDate would exceed MaxDate, so each
                ' picker's MaxDate is first opened to the latest date a picker takes; MinDate and
                ' MaxDate then take the new range, also one that starts after the old one ends.
                dtp_From.MaxDate = DateTimePicker.MaximumDateTime : dtp_Till.MaxDate = DateTimePicker.MaximumDateTime
                ' From and Till receive the same limits, so either can be set to any day from
                ' Min_Date to Max_Date.
                dtp_From.MinDate = Min_Date.Date
                dtp_From.MaxDate = Max_Date.Date
                dtp_Till.MinDate = Min_Date.Date
                dtp_Till.MaxDate = Max_Date.Date
            End If

        End Using
        ' Reset after every report change, whether or not the picker range was applied.
        blnRefresh = False
    End Sub


End Class
