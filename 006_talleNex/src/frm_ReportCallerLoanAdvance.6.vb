' Event handlers for the report form's filter tabs: checkbox grids for company, department,
' designation, grade, shift, shift group, employee group and pay group, a search box per grid, and
' the employee list. Ticking a checkbox in one of these grids commits the edit at once and calls
' Filter_EmployeeList, so the employee list follows the current selections. Entering a cell stores
' that column's name in the shared strFieldNm and updates a search caption. Typing in a search box
' passes that field name, the grid and its tables to Search_Master_TextChanged. Every handler that
' reads blnLoad does nothing while it is True.
Imports CustomGridView
Imports CustomCombobox
Partial Public Class frm_ReportCallerLoanAdvance
    Inherits System.Windows.Forms.Form

    Private Sub dgv_Branch_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Company.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Records which department column the user is on, so the department search box filters on it.
    ''' strFieldNm is shared by all the grids, so the grid entered last decides the field for any
    ''' search box.
    ''' </summary>
    Private Sub dgv_Department_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter
        Try
            ' Skipped while blnLoad is True, so cells entered while the grids are being filled do
            ' not overwrite the search field or the caption.
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Department.Columns(e.ColumnIndex).Name
            ' Caption example: entering a column headed Code shows "Search Code".
            Lbl_SearchDept.Text = "Search " & dgv_Department.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Refilters the employee list after a department checkbox value changes. Non-checkbox cells
    ''' are ignored here.
    ''' </summary>
    Private Sub dgv_Department_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                ' Committing here as well makes sure the checked value is in the row before
                ' Filter_EmployeeList reads it.
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Runs as soon as a checkbox click makes the cell dirty. Without the commit, the grid would
    ''' hold the new tick as an uncommitted edit until the cell lost focus, and the filter would see
    ''' the old value.
    ''' </summary>
    Private Sub dgv_Department_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Department.CurrentCell Is DataGridViewCheckBoxCell Then
                ' CommitEdit raises CellValueChanged, whose handler also calls
                ' Filter_EmployeeList, so one click can run the filter more than once.
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same column tracking as the department grid, for the designation search box and its caption.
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
    ''' Designation counterpart of the department value-change handler.
    ''' </summary>
    Private Sub dgv_Designation_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Designation counterpart of the dirty-state commit, so the filter sees the new tick
    ''' immediately.
    ''' </summary>
    Private Sub dgv_Designation_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Designation.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Designation.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Passes each key typed in the shift group grid, together with the shift group search box, to
    ''' Data_Grid_KeyPress.
    ''' </summary>
    Private Sub dgv_ShiftGrp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_ShiftGrp.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShiftGroup, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Stores the shift column as the shared search field and updates lbl_Search.
    ''' </summary>
    Private Sub dgv_Shift_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Shift.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " & dgv_Shift.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Remembers the entered column; each search box filters on its own grid's current column.
    ''' </summary>
    Private Sub dgv_ShiftGrp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGrp.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_ShiftGrp.Columns(e.ColumnIndex).Name
            ' Writes to lbl_Search, the same caption the shift grid's CellEnter sets.
            lbl_Search.Text = "Search " & dgv_ShiftGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Shift group counterpart of the value-change refilter.
    ''' </summary>
    Private Sub dgv_ShiftGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGrp.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_ShiftGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_ShiftGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Commits a shift group tick at once so Filter_EmployeeList sees it.
    ''' </summary>
    Private Sub dgv_ShiftGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_ShiftGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_ShiftGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_ShiftGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Shift counterpart of the value-change refilter.
    ''' </summary>
    Private Sub dgv_Shift_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Commits a shift tick at once so Filter_EmployeeList sees it.
    ''' </summary>
    Private Sub dgv_Shift_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Shift.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Shift.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Pay group counterpart of the value-change refilter.
    ''' </summary>
    Private Sub dgv_PayGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Grade counterpart of the value-change refilter.
    ''' </summary>
    Private Sub dgv_Grade_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Employee group counterpart of the value-change refilter.
    ''' </summary>
    Private Sub dgv_EmpGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_EmpGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Search Data Grid View based on the Entered Text in Text Box and Field Selected by User
    ''' </summary>
    Private Sub txt_SearchDesig_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchDesign.TextChanged
        Try
            ' The field passed is strFieldNm, the column last entered in any grid, not necessarily
            ' a designation column. Dt_designation is the source table and Dt_SearchDesignation is
            ' the search table.
            Search_Master_TextChanged(Dt_designation, dgv_Designation, strFieldNm, txt_SearchDesign, Dt_SearchDesignation)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchDept_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchDept.TextChanged
        Try
            ' Same search call for departments, with dt_department as the source and
            ' Dt_SearchDepartment as the search table.
            Search_Master_TextChanged(dt_department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Searches the company grid's current column.
    ''' </summary>
    Private Sub txt_SearchComp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchComp.TextChanged
        Try
            ' Company search, with Dt_company as the source and Dt_SearchCompany as the search
            ' table, using the shared field name.
            Search_Master_TextChanged(Dt_company, dgv_Company, strFieldNm, txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchShiftGroup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            ' Shift group search, with Dt_shiftgrp as the source and Dt_SearchShiftGroup as the
            ' search table.
            Search_Master_TextChanged(Dt_shiftgrp, dgv_ShiftGrp, strFieldNm, txt_SearchShiftGroup, Dt_SearchShiftGroup)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchShift_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchShift.TextChanged
        Try
            ' Shift search, with Dt_shift as the source and Dt_SearchShiftMst as the search table.
            Search_Master_TextChanged(Dt_shift, dgv_Shift, strFieldNm, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Search on the employee list, on its current column.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            ' If the list has rows and the current cell's column index is -1, there is no data
            ' column to search, so typing is ignored. An empty list skips this check and still
            ' searches.
            If dgv_EmpList.RowCount > 0 Then
                If dgv_EmpList.CurrentCell IsNot Nothing AndAlso dgv_EmpList.CurrentCell.ColumnIndex = -1 Then Exit Sub
            End If
            Dim dtSearchData As DataTable
            ' Filter_forSearch builds the table to search. The same table is passed as both the
            ' source argument and the search-table argument below.
            dtSearchData = Filter_forSearch()
            Search_Master_TextChanged(dtSearchData, dgv_EmpList, strFieldNm, txt_Search, dtSearchData)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Commits a grade tick at once so Filter_EmployeeList sees it.
    ''' </summary>
    Private Sub dgv_Grade_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Grade.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_Grade.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Commits an employee group tick at once so Filter_EmployeeList sees it.
    ''' </summary>
    Private Sub dgv_EmpGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_EmpGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Switches between showing every filter tab and showing only the main and employee tabs.
    ''' </summary>
    Private Sub chk_AllTabs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllTabs.CheckedChanged
        Try
            ' During loading, the tab set is left as it is.
            If blnLoad = True Then Exit Sub
            If chk_AllTabs.Checked = True Then
                ' Clearing first and then re-adding in a fixed order keeps each page present once
                ' and in the same sequence on every toggle. The removed pages are still held in
                ' their fields, so they can be added back.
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
                ' When unchecked, only the main and employee pages remain, so no filter grid tab
                ' is shown.
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Main)
                TC_Filteration.TabPages.Add(tp_Employee)
            End If

        Catch ex As Exception
            ' Reports the error with MsgBox, while the other handlers here use ShowErrorMessage.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Passes each key typed in the company grid, with the company search box, to
    ''' Data_Grid_KeyPress.
    ''' </summary>
    Private Sub dgv_Company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchComp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Department counterpart of the key forwarding.
    ''' </summary>
    Private Sub dgv_Department_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Department.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchDept, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Designation counterpart of the key forwarding.
    ''' </summary>
    Private Sub dgv_Designation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Designation.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchDesign, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shift counterpart of the key forwarding.
    ''' </summary>
    Private Sub dgv_Shift_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Shift.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShift, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Commits a pay group tick at once so Filter_EmployeeList sees it.
    ''' </summary>
    Private Sub dgv_PayGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_PayGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Company counterpart of the column tracking. Like the other CellEnter handlers, it overwrites
    ''' the single shared strFieldNm.
    ''' </summary>
    Private Sub dgv_Company_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name
            Lbl_SearchComp.Text = "Search " & dgv_Company.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
