' Links the filter grids of this leave report form (department, designation, grade, shift group,
' shift, employee group, pay group and employee list) to their search boxes, clear buttons and
' select-all check boxes. Entering a grid cell stores that column's name in the shared strFieldNm,
' and for most grids also relabels the matching search prompt. Typing in a grid hands the
' character and the grid's search box to Data_Grid_KeyPress. Each search box's TextChanged passes
' its table, grid, strFieldNm and text box to Search_Master_TextChanged, so a column must be
' entered before its search is meaningful. Ticking employee-group or pay-group rows, or changing
' the branch, reruns Filter_EmployeeList. The CellEnter, check box, branch and grid edit handlers
' return at once while blnLoad is True, and most handlers pass caught errors to ShowErrorMessage.
Partial Public Class frmLeaveReportCaller
    Inherits System.Windows.Forms.Form

    '' Designation

#Region " Grid Functions "

#End Region

    Private Sub dgv_Department_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter
        Try
            ' While blnLoad is True, strFieldNm and the label keep their previous values, so cell
            ' focus changes during form loading do not pick the search column.
            If blnLoad = True Then Exit Sub
            ' strFieldNm is one field shared by every grid on the form, so the column searched by
            ' any search box is whichever grid column was entered most recently.
            strFieldNm = dgv_Department.Columns(e.ColumnIndex).Name

            ' The label joins "Search " and the column header, so a header of Name shows "Search
            ' Name".
            Lbl_SearchDept.Text = "Search " + dgv_Department.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Department_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Department.KeyPress
        Try
            ' Keys typed while the department grid has focus go to Data_Grid_KeyPress together
            ' with txt_SearchDept, the department search box.
            Call Data_Grid_KeyPress(txt_SearchDept, e.KeyChar)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchDesig_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchDesig.TextChanged
        Try
            ' Dt_Designation is filtered on dgv_Designation's current column and shown in
            ' dgv_Designation, with Dt_SearchDesignation passed as the search table.
            Call Search_Master_TextChanged(Dt_Designation, dgv_Designation, strFieldNm, txt_SearchDesig, Dt_SearchDesignation)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellEnter
        Try
            ' Same guard as the department grid: no column is recorded while the form is still
            ' loading.
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Designation.Columns(e.ColumnIndex).Name

            Lbl_SearchDesig.Text = "Search " + dgv_Designation.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Designation.KeyPress
        Try
            ' Pairs the designation grid with txt_SearchDesig so keys typed in the grid reach the
            ' designation search.
            Call Data_Grid_KeyPress(txt_SearchDesig, e.KeyChar)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchGrade_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchGrade.TextChanged
        Try
            ' Grade search follows the designation pattern: Dt_Grade and Dt_SearchGrade are passed
            ' with dgv_Grade and the shared strFieldNm.
            Call Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNm, txt_SearchGrade, Dt_SearchGrade)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Grade.Columns(e.ColumnIndex).Name

            Lbl_SearchGrade.Text = "Search " + dgv_Grade.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Grade.KeyPress
        Try
            Call Data_Grid_KeyPress(txt_SearchGrade, e.KeyChar)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchShiftGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            ' Shift group search uses strFieldNm as set by the last CellEnter on any grid, so the
            ' shift group column must have been entered first.
            Call Search_Master_TextChanged(Dt_ShiftGroup, dgv_ShiftGroup, strFieldNm, txt_SearchShiftGroup, Dt_SearchShiftGroup)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' Only the column name is recorded here, and the shift group search prompt is left as
            ' it is.
            strFieldNm = dgv_ShiftGroup.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_ShiftGroup.KeyPress
        Try
            Call Data_Grid_KeyPress(txt_SearchShiftGroup, e.KeyChar)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchShift_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchShift.TextChanged
        Try
            ' The shift grid is dgv_Shift, but its tables are Dt_ShiftMst and Dt_SearchShiftMst.
            Call Search_Master_TextChanged(Dt_ShiftMst, dgv_Shift, strFieldNm, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' As with shift groups, entering a shift cell only updates strFieldNm.
            strFieldNm = dgv_Shift.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Shift.KeyPress
        Try
            Call Data_Grid_KeyPress(txt_SearchShift, e.KeyChar)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub txt_Search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            ' Skips the search when the employee grid has rows and its current cell reports column
            ' index -1. With no rows, or with no current cell, the search still runs.
            If dgv_EmpList.RowCount > 0 AndAlso dgv_EmpList.CurrentCell IsNot Nothing AndAlso dgv_EmpList.CurrentCell.ColumnIndex = -1 Then
                Exit Sub
            End If

            ' The employee table is rebuilt by Filter_forSearch on every keystroke and passed as
            ' both the source and the search table, unlike the other boxes, which pass two
            ' separate fields.
            Dim Dt_Search As DataTable = Filter_forSearch()
            Call Search_Master_TextChanged(Dt_Search, dgv_EmpList, strFieldNm, txt_Search, Dt_Search)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name

            lbl_Search.Text = "Search " + dgv_EmpList.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try

            ' Keys typed while the current cell is in column 0 of a non-empty employee grid are
            ' dropped and never reach the search box.
            If dgv_EmpList.RowCount > 0 AndAlso dgv_EmpList.CurrentCell.ColumnIndex = 0 Then
                Exit Sub
            End If

            'code added to solve major issue as user was able to set space in first row cell of datagridview when search textbox was empty.
            If txt_Search.Text.Length = 0 And e.KeyChar = " "c Then
                Exit Sub
            End If

            ' Past the two guards, the character goes to Data_Grid_KeyPress with txt_Search.
            Call Data_Grid_KeyPress(txt_Search, e.KeyChar)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_ClearComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearComp.Click
        ' Setting Text to empty raises TextChanged when the box held text, which reruns the
        ' company search with an empty string; an already empty box raises nothing.
        txt_SearchComp.Text = String.Empty
    End Sub

    Private Sub btn_ClarDept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClarDept.Click
        ' Clearing txt_SearchDept triggers its TextChanged handler in the same way as the company
        ' clear button.
        txt_SearchDept.Text = String.Empty
    End Sub

    Private Sub btn_ClearDesig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearDesig.Click
        txt_SearchDesig.Text = String.Empty
    End Sub

    Private Sub btn_ClearGrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearGrade.Click
        txt_SearchGrade.Text = String.Empty
    End Sub

    Private Sub btn_ClearShiftGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearShiftGroup.Click
        ' Each clear button below only empties its own search box and relies on that box's
        ' TextChanged handler to refresh the grid.
        txt_SearchShiftGroup.Text = String.Empty
    End Sub

    Private Sub btn_ClearShift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearShift.Click
        txt_SearchShift.Text = String.Empty
    End Sub

    Private Sub ddl_Branch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Branch.SelectedIndexChanged
        Try
            ' Branch changes made while the form loads do not refilter the employee list.
            If blnLoad = True Then Exit Sub
            Filter_EmployeeList()
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        Try
            ' When blnCheckAll is True these edit handlers do nothing, so bulk check changes are
            ' not committed cell by cell here.
            If blnLoad = True Or blnCheckAll = True Then Exit Sub
            If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
                ' A check box cell is not committed until the cell loses focus, so committing on
                ' the dirty state makes the click take effect and CellValueChanged fire straight
                ' away.
                dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub dgv_EmpList_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        Try
            If blnLoad = True Or blnCheckAll = True Then Exit Sub
            Dim intColIndex As Int32 = dgv_EmpList.CurrentCell.ColumnIndex
            ' Commits a check box edit in the employee grid again from the value change itself.
            ' Unlike the group grids, this grid does not call Filter_EmployeeList.
            If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles both dtp_From and dtp_Till, so a change to either date reruns the day or employee
    ''' selection logic unless blnDtp_To is True.
    ''' </summary>
    Private Sub dtp_From_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_From.ValueChanged, dtp_Till.ValueChanged
        Try
            If CBool(blnDtp_To) Then Exit Sub
            ' Forwards the picker's own sender and arguments to
            ' ddl_DayEmpWise_SelectedIndexChanged, so that handler sees a date picker as sender.
            ddl_DayEmpWise_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_EmpList.ColumnHeaderMouseClick
        Try
            ' Only a click on the header of column 1 sorts, and it sorts by the row_num column,
            ' whatever column 1 shows.
            If e.ColumnIndex = 1 Then
                ' blnSort toggles on each click. If it starts False, the first click sorts
                ' descending and sets it True, and the second click sorts ascending and sets it
                ' False.
                If blnSort = True Then
                    dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), System.ComponentModel.ListSortDirection.Ascending)
                    blnSort = False
                Else
                    dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), System.ComponentModel.ListSortDirection.Descending)
                    blnSort = True
                End If
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllEmp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllEmp.Checked = True Then
                ' Sets the chk cell of every employee row to 1 or 0 to match the master check box;
                ' with zero rows the loop body never runs.
                For intRowCheck As Int32 = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck As Int32 = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList("chk", intRowCheck).Value = 0
                Next
            End If
            ' Repaints the grid so the check marks written above show at once.
            dgv_EmpList.Refresh()
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub chk_AllEmpGrp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllEmpGrp.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllEmpGrp.Checked = True Then
                ' Writing each chk value raises dgv_EmpGrp.CellValueChanged, whose handler also
                ' refilters if the current cell is a check box cell. The explicit call after the
                ' loop covers the case where it is not.
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_EmpGrp.Rows.Count - 1
                    dgv_EmpGrp("chk", intRowCheck).Value = 0
                Next
            End If
            ' One refilter after all employee-group rows are set brings the employee list in line
            ' with the new selection.
            Filter_EmployeeList()
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllPayGrp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllPayGrp.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            If chk_AllPayGrp.Checked = True Then
                ' Mirrors the employee-group select-all for pay groups: all chk cells become 1 or
                ' 0, then the employee list is refiltered.
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_PayGrp.Rows.Count - 1
                    dgv_PayGrp("chk", intRowCheck).Value = 0
                Next
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllTabs_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllTabs.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub

            If chk_AllTabs.Checked = True Then
                ' The tab collection is emptied and rebuilt so the pages always appear in this
                ' fixed order, whatever was shown before.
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
                ' With the box unchecked, only the main and employee pages remain, and the other
                ' filter pages are removed from the control.
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Main)
                TC_Filteration.TabPages.Add(tp_Employee)
            End If
        Catch ex As Exception
            ' This handler reports only the exception message through MsgBox, not through
            ' ShowErrorMessage like the rest of the file.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txt_SearchEmpGrp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchEmpGrp.TextChanged
        Try
            ' Employee-group search filters Dt_EmpGrp into dgv_EmpGrp on the column held in
            ' strFieldNm.
            Call Search_Master_TextChanged(Dt_EmpGrp, dgv_EmpGrp, strFieldNm, txt_SearchEmpGrp, Dt_SearchEmpGrp)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchPayGrp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchPayGrp.TextChanged
        Try
            ' Pay-group search works the same way with Dt_PayGrp and Dt_SearchPayGrp.
            Call Search_Master_TextChanged(Dt_PayGrp, dgv_PayGrp, strFieldNm, txt_SearchPayGrp, Dt_SearchPayGrp)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_EmpGrp.Columns(e.ColumnIndex).Name

            lbl_SearchEmpGrp.Text = "Search " + dgv_EmpGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpGrp.KeyPress
        Try
            Call Data_Grid_KeyPress(txt_SearchEmpGrp, e.KeyChar)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGrp.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            ' Only check box cells count here, so editing any other column in the employee-group
            ' grid does not refilter employees.
            If TypeOf dgv_EmpGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                ' After the tick is committed, the employee list is refiltered from the updated
                ' employee-group selection.
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_PayGrp.Columns(e.ColumnIndex).Name

            lbl_SearchPayGrp.Text = "Search " + dgv_PayGrp.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PayGrp.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                ' Same as the employee-group grid: commit the tick, then refilter employees by the
                ' pay-group selection.
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_PayGrp.KeyPress
        Try
            Call Data_Grid_KeyPress(txt_SearchPayGrp, e.KeyChar)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_ClearPayGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearPayGrp.Click
        txt_SearchPayGrp.Text = String.Empty
    End Sub
    Private Sub btn_ClearEmpGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearEmpGrp.Click
        txt_SearchEmpGrp.Text = String.Empty
    End Sub

    Private Sub dgv_EmpGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_EmpGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                ' Committing here makes CellValueChanged fire for the same click, and that handler
                ' also commits and calls Filter_EmployeeList.
                dgv_EmpGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_PayGrp_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_PayGrp.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf dgv_PayGrp.CurrentCell Is DataGridViewCheckBoxCell Then
                ' Pay-group check boxes follow the same commit-then-refilter order as the
                ' employee-group grid.
                dgv_PayGrp.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

End Class
